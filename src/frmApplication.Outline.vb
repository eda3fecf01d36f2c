#Region " Imports "

Imports System.Security.Principal

#End Region

Partial Public Class frmApplication
    Inherits System.Windows.Forms.Form

#Region " Member Variables "


#Region " Windows Forms Designer generated code "

#End Region

#End Region

#Region " Menu Handlers "

#End Region



End Class
