Partial Public Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog

End Class
