Imports EasyShares.data
Imports System.Drawing
Imports Resco.Controls.AdvancedList
Imports EasyShares.DBManager
Imports System.ComponentModel


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
