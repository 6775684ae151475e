Imports System.Math
Imports System.Data.SqlTypes
Imports Microsoft.WindowsCE.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
#End Region

End Class
