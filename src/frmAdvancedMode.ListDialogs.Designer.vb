Partial Public Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents OpenListDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveListDialog As System.Windows.Forms.SaveFileDialog

#End Region

End Class
