Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmEmployee
	Inherits System.Windows.Forms.Form
#Region " Windows 窗体设计器生成的代码 "

#End Region

End Class
