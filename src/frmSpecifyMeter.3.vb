Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form
End Class
