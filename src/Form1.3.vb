Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Designer generated code"
#End Region
End Class
