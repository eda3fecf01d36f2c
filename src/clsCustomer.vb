Option Strict Off
Option Explicit On 
Imports System
Imports System.Data
Public Class clsCustomer
    ''' <summary>
    ''' Customer number as text; ReadCustomerInformation stores the requested integer here, so 42
    ''' becomes "42" even when no customer row matched.
    ''' </summary>
    Private sCustomerIndex As String
    Private sCompanyName As String
    Private sContactType As String
    Private sIndustry As String
    Private sFirstName As String
    Private sLastName As String
    Private sEmail As String
    ''' <summary>
    ''' First and second address lines, read from the Address and Address1 columns of the address
    ''' table.
    ''' </summary>
    Private sAddress0 As String
    Private sAddress1 As String
    Private sCity As String
    Private sState As String
    Private sPostalCode As String
    Private sCountry As String
    Private sTitle As String
    ''' <summary>
    ''' Read from the PhoneNumber column and exposed through the Telephone property, whose name
    ''' differs from this field.
    ''' </summary>
    Private sPhone As String
    Private sExtension As String
    Private sFAX As String
    ''' <summary>
    ''' Whether the address should print; it is True after New and for a customer that has no
    ''' address row.
    ''' </summary>
    Private bPrintAddress As Boolean

    Public Property CustomerIndex() As String
        Get
            Return sCustomerIndex
        End Get
        Set(ByVal Value As String)
            sCustomerIndex = Value
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return sCompanyName
        End Get
        Set(ByVal Value As String)
            sCompanyName = Value
        End Set
    End Property
    Public Property ContactType() As String
        Get
            Return sContactType
        End Get
        Set(ByVal Value As String)
            sContactType = Value
        End Set
    End Property
    Public Property Industry() As String
        Get
            Return sIndustry
        End Get
        Set(ByVal Value As String)
            sIndustry = Value
        End Set
    End Property
    Public Property FirstName() As String
        Get
            Return sFirstName
        End Get
        Set(ByVal Value As String)
            sFirstName = Value
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return sLastName
        End Get
        Set(ByVal Value As String)
            sLastName = Value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return sEmail
        End Get
        Set(ByVal Value As String)
            sEmail = Value
        End Set
    End Property
    Public Property Address0() As String
        Get
            Return sAddress0
        End Get
        Set(ByVal Value As String)
            sAddress0 = Value
        End Set
    End Property
    Public Property Address1() As String
        Get
            Return sAddress1
        End Get
        Set(ByVal Value As String)
            sAddress1 = Value
        End Set
    End Property
    Public Property City() As String
        Get
            Return sCity
        End Get
        Set(ByVal Value As String)
            sCity = Value
        End Set
    End Property
    Public Property State() As String
        Get
            Return sState
        End Get
        Set(ByVal Value As String)
            sState = Value
        End Set
    End Property
    Public Property PostalCode() As String
        Get
            Return sPostalCode
        End Get
        Set(ByVal Value As String)
            sPostalCode = Value
        End Set
    End Property
    Public Property Country() As String
        Get
            Return sCountry
        End Get
        Set(ByVal Value As String)
            sCountry = Value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return sTitle
        End Get
        Set(ByVal Value As String)
            sTitle = Value
        End Set
    End Property
    Public Property Telephone() As String
        Get
            Return sPhone
        End Get
        Set(ByVal Value As String)
            sPhone = Value
        End Set
    End Property
    Public Property Extension() As String
        Get
            Return sExtension
        End Get
        Set(ByVal Value As String)
            sExtension = Value
        End Set
    End Property
    Public Property FAX() As String
        Get
            Return sFAX
        End Get
        Set(ByVal Value As String)
            sFAX = Value
        End Set
    End Property
    Public Property PrintAddress() As Boolean
        Get
            Return bPrintAddress
        End Get
        Set(ByVal Value As Boolean)
            bPrintAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills every field for the customer whose Index column equals iWhichCustomer, taking company
    ''' data from the customer table and contact and address data from the address table. The
    ''' caller's adapter is reused for both queries, so its SelectCommand text is left holding the
    ''' address query, and the connection is closed on return.
    ''' </summary>
    Public Sub ReadCustomerInformation(ByRef oledbConnection As OleDb.OleDbConnection, ByRef oledbDataAdapter As OleDb.OleDbDataAdapter, ByVal iWhichCustomer As Integer)
        Dim oCustomerDataSet As New DataSet
        Dim oCustomerDataView As New DataView
        Dim oAddressDataSet As New DataSet
        Dim oAddressDataView As New DataView
        oledbDataAdapter.SelectCommand.CommandText = "SELECT customer.* FROM customer"
        ' Closing an already open connection before opening it gives each call the same starting
        ' state, and keeps Open from throwing on a connection that is already open.
        If oledbConnection.State = ConnectionState.Closed Then 'Open the connection
            oledbConnection.Open()
        Else 'Close the connection and open it again
            oledbConnection.Close()
            oledbConnection.Open()
        End If
        'Populate the data set
        oledbDataAdapter.Fill(oCustomerDataSet)
        'Assigns dataset from constructing table to one on form level
        oCustomerDataView.Table = oCustomerDataSet.Tables(0)
        'Sorts table on index
        oCustomerDataView.Sort = "Index ASC"

        Dim iFirstCustomerRow As Integer
        ' Find searches on the view's sort key, which is why the Index sort must be set first; it
        ' returns the row position of a match, or -1 when no row has that Index.
        iFirstCustomerRow = oCustomerDataView.Find(iWhichCustomer)
        ' Closed here so that the direct Open below does not meet a connection that is already
        ' open.
        oledbConnection.Close()

        oledbDataAdapter.SelectCommand.CommandText = "SELECT address.* FROM address"
        oledbConnection.Open()
        'Populate the data set
        oledbDataAdapter.Fill(oAddressDataSet)
        'Assigns dataset from constructing table to one on form level
        oAddressDataView.Table = oAddressDataSet.Tables(0)
        'Sorts table on index
        oAddressDataView.Sort = "Index ASC"

        Dim iFirstAddressRow As Integer
        ' The address table is matched on its own Index column with the same customer number; if
        ' several address rows share that number, Find returns just one of them.
        iFirstAddressRow = oAddressDataView.Find(iWhichCustomer)
        ' A customer with no customer or address row reads those fields as a new customer has them.
        If iFirstCustomerRow = -1 Then
            ' AddNew appends a blank row at the end of the view, so Count - 1 points at it. Its
            ' columns are DBNull, which the ToString calls below turn into empty strings. The row
            ' is never saved, because no update is issued.
            oCustomerDataView.AddNew()
            iFirstCustomerRow = oCustomerDataView.Count - 1
        End If
        If iFirstAddressRow = -1 Then
            ' PrintFlag is set on the blank row because it is read below without ToString, and a
            ' DBNull there could not become a Boolean.
            oAddressDataView.AddNew().Item("PrintFlag") = True
            iFirstAddressRow = oAddressDataView.Count - 1
        End If

        ' Option Strict Off lets the Integer convert to String implicitly.
        sCustomerIndex = iWhichCustomer
        ' ToString maps a DBNull column to an empty string, so a customer with empty columns still
        ' loads.
        sCompanyName = oCustomerDataView.Item(iFirstCustomerRow).Item("companyname").ToString
        sIndustry = oCustomerDataView.Item(iFirstCustomerRow).Item("IndustryCode").ToString

        sContactType = oAddressDataView.Item(iFirstAddressRow).Item("contacttype").ToString
        sFirstName = oAddressDataView.Item(iFirstAddressRow).Item("ContactFirstName").ToString
        sLastName = oAddressDataView.Item(iFirstAddressRow).Item("ContactLastName").ToString
        sEmail = oAddressDataView.Item(iFirstAddressRow).Item("EmailAddress").ToString
        sAddress0 = oAddressDataView.Item(iFirstAddressRow).Item("Address").ToString
        sAddress1 = oAddressDataView.Item(iFirstAddressRow).Item("Address1").ToString
        sCity = oAddressDataView.Item(iFirstAddressRow).Item("city").ToString
        sState = oAddressDataView.Item(iFirstAddressRow).Item("StateOrProvince").ToString
        sPostalCode = oAddressDataView.Item(iFirstAddressRow).Item("PostalCode").ToString
        sCountry = oAddressDataView.Item(iFirstAddressRow).Item("country").ToString
        sTitle = oAddressDataView.Item(iFirstAddressRow).Item("ContactTitle").ToString
        sPhone = oAddressDataView.Item(iFirstAddressRow).Item("PhoneNumber").ToString
        sExtension = oAddressDataView.Item(iFirstAddressRow).Item("Extension").ToString
        sFAX = oAddressDataView.Item(iFirstAddressRow).Item("FaxNumber").ToString
        ' Unlike the text fields, PrintFlag is converted straight to Boolean, so a stored DBNull
        ' in an existing row throws an InvalidCastException here.
        bPrintAddress = oAddressDataView.Item(iFirstAddressRow).Item("PrintFlag")

        ' Only the local views and data sets are released; the caller keeps ownership of the
        ' connection and the adapter.
        oCustomerDataView.Dispose()
        oAddressDataView.Dispose()
        oCustomerDataSet.Dispose()
        oAddressDataSet.Dispose()
        oledbConnection.Close()
    End Sub
    ''' <summary>
    ''' Returns the Index value of the row at position iWhichCustomer in the customer table sorted
    ''' by Index, so iWhichCustomer is a zero-based position, not a customer number. With Index
    ''' values 3, 7 and 12, position 1 returns 7, and a position below zero or at or above the row
    ''' count throws. Like ReadCustomerInformation, it leaves the adapter's SelectCommand set to its
    ''' own query and the connection closed.
    ''' </summary>
    Public Function GetCustomerIndex(ByRef oledbConnection As OleDb.OleDbConnection, ByRef oledbDataAdapter As OleDb.OleDbDataAdapter, ByVal iWhichCustomer As Integer) As Integer
        Dim oCustomerDataSet As New DataSet
        Dim oCustomerDataView As New DataView
        Dim iCustomerIndex As Integer
        oledbDataAdapter.SelectCommand.CommandText = "SELECT customer.* FROM customer"
        If oledbConnection.State = ConnectionState.Closed Then 'Open the connection
            oledbConnection.Open()
        Else 'Close the connection and open it again
            oledbConnection.Close()
            oledbConnection.Open()
        End If
        'Populate the data set
        oledbDataAdapter.Fill(oCustomerDataSet)
        'Assigns dataset from constructing table to one on form level
        oCustomerDataView.Table = oCustomerDataSet.Tables(0)
        'Sorts table on index
        oCustomerDataView.Sort = "Index ASC"
        ' The sort must be set before this lookup because Item counts positions in sorted order,
        ' not in table order.
        iCustomerIndex = oCustomerDataView.Item(iWhichCustomer).Item("Index")
        oCustomerDataView.Dispose()
        oCustomerDataSet.Dispose()
        oledbConnection.Close()
        Return iCustomerIndex
    End Function

    ''' <summary>
    ''' Starts every text field as an empty string so the properties never return Nothing before a
    ''' read, and starts PrintAddress as True to match the default for a customer without an address
    ''' row.
    ''' </summary>
    Public Sub New()
        sCustomerIndex = ""
        sCompanyName = ""
        sContactType = ""
        sIndustry = ""
        sFirstName = ""
        sLastName = ""
        sEmail = ""
        sAddress0 = ""
        sAddress1 = ""
        sCity = ""
        sState = ""
        sPostalCode = ""
        sCountry = ""
        sTitle = ""
        sPhone = ""
        sExtension = ""
        sFAX = ""
        bPrintAddress = True
    End Sub
End Class
