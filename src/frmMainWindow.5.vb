Option Strict Off
Option Explicit On

Imports GIFConversion
Imports Image_Converter_and_Resizer.modCommonRoutines

Partial Public Class frmAdvancedMode
    Inherits System.Windows.Forms.Form



End Class
