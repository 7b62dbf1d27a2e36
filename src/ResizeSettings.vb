' Serializable resize options held per Profile and copied field by field.
Option Explicit On

Imports System
<Serializable()> _
Public Class ResizeSettings
    Public ConstrainProportions As Boolean = False
    Public ResampleImage As Boolean = True
    Public ResampleMethod As Integer = 1
End Class
