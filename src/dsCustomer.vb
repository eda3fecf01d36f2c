Option Strict Off
Option Explicit On

''' <summary>
''' The customer tables of NewApps: Customer, listed by frmDataBaseOpen (dsDataSetCustomer), and
''' Address, one row per customer under the customer's own Index, written by frmCustomer.
''' </summary>
Public Class dsCustomer
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCustomer"
        With Me.Tables.Add("Customer").Columns
            .Add("Index", GetType(System.Int32))
            .Add("CompanyName", GetType(System.String))
            .Add("IndustryCode", GetType(System.String))
        End With
        With Me.Tables.Add("Address").Columns
            .Add("Index", GetType(System.Int32))
            For Each sColumn As String In New String() {"ContactType", "ContactFirstName", "ContactLastName", "EmailAddress", "Address", "Address1", "City", "StateOrProvince", "PostalCode", "Country", "ContactTitle", "PhoneNumber", "Extension", "FaxNumber"}
                .Add(sColumn, GetType(System.String))
            Next
            .Add("PrintFlag", GetType(System.Boolean))
        End With
    End Sub

    Public ReadOnly Property Customer() As System.Data.DataTable
        Get
            Return Me.Tables("Customer")
        End Get
    End Property

    Public ReadOnly Property Address() As System.Data.DataTable
        Get
            Return Me.Tables("Address")
        End Get
    End Property
End Class
