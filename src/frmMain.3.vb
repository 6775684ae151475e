Imports System.Math
Imports System.Data.SqlTypes
Imports EasyShares.Web_Support
Imports Microsoft.WindowsCE.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
#End Region

End Class
