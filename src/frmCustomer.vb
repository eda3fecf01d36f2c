Partial Public Class frmCustomer

    ' The Index of the customer shown: "" while a new customer is entered, "0" before the first
    ' customer is browsed to.
    Private sCustomerIndex As String

    ''' <summary>
    ''' "" enters a new customer, "0" browses the customers to delete one (the caller then calls
    ''' nextCustomer), and any other value is the Index of the customer to edit.
    ''' </summary>
    Public Sub New(ByVal sIndex As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        sCustomerIndex = sIndex
        Dim bBrowse As Boolean = (sIndex = "0")
        btnNext.Visible = bBrowse
        btnDelete.Visible = bBrowse
        btnSave.Visible = Not bBrowse
        If bBrowse Then
            Me.Text = "Delete Customer"
        ElseIf sIndex = "" Then
            ShowCustomer(New clsCustomer)
        Else
            cCustomer.ReadCustomerInformation(OleDbConNewApps, OleDbDaNewApps, CInt(sIndex))
            ShowCustomer(cCustomer)
        End If
    End Sub

    ''' <summary>
    ''' Shows the first customer whose Index follows the one shown, in Index order; after the
    ''' last one it starts again at the first.
    ''' </summary>
    Public Sub nextCustomer()
        Dim dsData As New dsCustomer
        Dim drCustomer As DataRow
        Dim cShown As New clsCustomer
        Dim iNext As Integer = -1

        GetSpecifiedTableData(OleDbConNewApps, OleDbDaNewApps, "customer", "ORDER BY [Index]", "Customer", dsData)
        For Each drCustomer In dsData.Customer.Rows
            If drCustomer.Item("Index") > Val(sCustomerIndex) Then
                iNext = drCustomer.Item("Index")
                Exit For
            End If
        Next
        If iNext = -1 And dsData.Customer.Rows.Count > 0 Then iNext = dsData.Customer.Rows(0).Item("Index")

        If iNext <> -1 Then cShown.ReadCustomerInformation(OleDbConNewApps, OleDbDaNewApps, iNext)
        ' With no customer left the index stays "", and there is nothing to delete.
        sCustomerIndex = cShown.CustomerIndex
        ShowCustomer(cShown)
        btnDelete.Enabled = (sCustomerIndex <> "")
    End Sub

    Private Sub ShowCustomer(ByVal cShown As clsCustomer)
        txtCompanyName.Text = cShown.CompanyName
        txtIndustry.Text = cShown.Industry
        txtContactType.Text = cShown.ContactType
        txtFirstName.Text = cShown.FirstName
        txtLastName.Text = cShown.LastName
        txtTitle.Text = cShown.Title
        txtEmail.Text = cShown.Email
        txtTelephone.Text = cShown.Telephone
        txtAddress0.Text = cShown.Address0
        txtAddress1.Text = cShown.Address1
        txtCity.Text = cShown.City
        txtState.Text = cShown.State
        txtPostalCode.Text = cShown.PostalCode
        txtCountry.Text = cShown.Country
        txtExtension.Text = cShown.Extension
        txtFAX.Text = cShown.FAX
        chkPrintAddress.Checked = cShown.PrintAddress
    End Sub

    ' Fills the customer row and its address row, which has the same Index.
    Private Sub FillCustomer(ByVal dsData As dsCustomer)
        OleDbDaCustomer.SelectCommand.Parameters.Clear()
        OleDbDaCustomer.SelectCommand.Parameters.AddWithValue("Index", CInt(sCustomerIndex))
        OleDbDaAddress.SelectCommand.Parameters.Clear()
        OleDbDaAddress.SelectCommand.Parameters.AddWithValue("Index", CInt(sCustomerIndex))
        OleDbConNewApps.Open()
        OleDbDaCustomer.Fill(dsData, "Customer")
        OleDbDaAddress.Fill(dsData, "Address")
        OleDbConNewApps.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dsData As New dsCustomer

        If sCustomerIndex = "" Then
            dsData.Customer.Rows.Add(dsData.Customer.NewRow)
        Else
            FillCustomer(dsData)
        End If
        With dsData.Customer.Rows(0)
            .Item("CompanyName") = txtCompanyName.Text
            .Item("IndustryCode") = txtIndustry.Text
        End With
        OleDbConNewApps.Open()
        OleDbDaCustomer.Update(dsData, "Customer")
        OleDbConNewApps.Close()

        If sCustomerIndex = "" Then
            ' The new customer has the highest Index, and its address row takes the same Index.
            Dim dsCustomers As New dsCustomer
            GetSpecifiedTableData(OleDbConNewApps, OleDbDaNewApps, "customer", "ORDER BY [Index]", "Customer", dsCustomers)
            sCustomerIndex = dsCustomers.Customer.Rows(dsCustomers.Customer.Rows.Count - 1).Item("Index")
            dsData.Address.Rows.Add(dsData.Address.NewRow)
            dsData.Address.Rows(0).Item("Index") = CInt(sCustomerIndex)
        End If
        With dsData.Address.Rows(0)
            .Item("ContactType") = txtContactType.Text
            .Item("ContactFirstName") = txtFirstName.Text
            .Item("ContactLastName") = txtLastName.Text
            .Item("ContactTitle") = txtTitle.Text
            .Item("EmailAddress") = txtEmail.Text
            .Item("PhoneNumber") = txtTelephone.Text
            .Item("Address") = txtAddress0.Text
            .Item("Address1") = txtAddress1.Text
            .Item("City") = txtCity.Text
            .Item("StateOrProvince") = txtState.Text
            .Item("PostalCode") = txtPostalCode.Text
            .Item("Country") = txtCountry.Text
            .Item("Extension") = txtExtension.Text
            .Item("FaxNumber") = txtFAX.Text
            .Item("PrintFlag") = chkPrintAddress.Checked
        End With
        OleDbConNewApps.Open()
        OleDbDaAddress.Update(dsData, "Address")
        OleDbConNewApps.Close()

        ' The application takes the customer just saved.
        cCustomer.ReadCustomerInformation(OleDbConNewApps, OleDbDaNewApps, CInt(sCustomerIndex))
        Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim dsData As New dsCustomer
        Dim dsApplications As New dsApplicationReview
        Dim drRow As DataRow

        FillCustomer(dsData)
        For Each drRow In dsData.Customer.Rows
            drRow.Delete()
        Next
        For Each drRow In dsData.Address.Rows
            drRow.Delete()
        Next

        ' Stored applications of this customer are left with no customer (Id 0, name " "), as
        ' the application store writes them, so loading them does not look for the deleted one.
        OleDbDaApplication.SelectCommand.Parameters.Clear()
        OleDbDaApplication.SelectCommand.Parameters.AddWithValue("CustomerId", CInt(sCustomerIndex))
        OleDbConNewApps.Open()
        OleDbDaApplication.Fill(dsApplications, "Application")
        For Each drRow In dsApplications.Application.Rows
            drRow.Item("CustomerId") = 0
            drRow.Item("CustomerName") = " "
        Next
        OleDbDaApplication.Update(dsApplications, "Application")
        OleDbDaAddress.Update(dsData, "Address")
        OleDbDaCustomer.Update(dsData, "Customer")
        OleDbConNewApps.Close()

        If cCustomer.CustomerIndex = sCustomerIndex Then cCustomer = New clsCustomer
        nextCustomer()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        nextCustomer()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
