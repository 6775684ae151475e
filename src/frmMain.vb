Imports System.Math
Imports System.Data.SqlTypes
Imports Microsoft.WindowsCE.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
    Private TotalGain As Decimal = 0
    Private gain_percentage As Decimal = 0
    Private TotalActualValue As Decimal = 0
    Private TotalBuyingPrice As Decimal = 0
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose; from the finalizer they may already
        ' be finalized. Components stays Nothing when the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
