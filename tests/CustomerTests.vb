' The customer window and the database list dialog, driven as the program drives them, on fresh
' databases.
Public Class CustomerTests

    ' Fresh databases; the stored applications and customers start empty, since other tests
    ' store applications in the copies' source.
    Private Shared Sub FreshStores()
        ProgramFolder.Prepare()
        cCustomer = New clsCustomer
    End Sub

    Private Shared Sub Execute(ByVal sSql As String, ByVal ParamArray values() As Object)
        Using f As New frmDataBaseOpen
            f.OleDbConNewApps.Open()
            Dim cmd As Object = f.OleDbConNewApps.CreateCommand()
            cmd.CommandText = sSql
            For Each value As Object In values
                cmd.Parameters.AddWithValue("", value)
            Next
            cmd.ExecuteNonQuery()
            f.OleDbConNewApps.Close()
        End Using
    End Sub

    Private Shared Function SaveNewCustomer(ByVal sCompany As String, ByVal sCity As String) As String
        Dim f As New frmCustomer("")
        f.Show()
        f.txtCompanyName.Text = sCompany
        f.txtCity.Text = sCity
        f.chkPrintAddress.Checked = False
        f.btnSave.PerformClick()
        f.Dispose()
        Return cCustomer.CustomerIndex
    End Function

    ' The list dialog on one of its tables, as its callers bind it; returns the column's values.
    Private Shared Function Listed(ByVal f As frmDataBaseOpen, ByVal dt As DataTable, ByVal sColumn As String) As String()
        f.DataGrid1.DataSource = dt
        f.Show()
        Return (From row As DataRow In dt.Rows Select CStr(row(sColumn))).ToArray
    End Function

    Private Shared Function ListedCustomers() As String()
        Using f As New frmDataBaseOpen
            Return Listed(f, f.dsDataSetCustomer.Customer, "CompanyName")
        End Using
    End Function

    <Fact>
    Public Sub NewCustomerIsStoredAndReadBack()
        FreshStores()
        Dim sIndex As String = SaveNewCustomer("Acme", "Lyon")
        Assert.NotEqual("", sIndex)
        cCustomer = New clsCustomer
        Using f As New frmCustomer(sIndex)
            Assert.Equal("Acme", f.txtCompanyName.Text)
            Assert.Equal("Lyon", f.txtCity.Text)
            Assert.False(f.chkPrintAddress.Checked)
        End Using
        Assert.Equal("Lyon", cCustomer.City)
    End Sub

    <Fact>
    Public Sub EditedCustomerChangesInPlace()
        FreshStores()
        Dim sIndex As String = SaveNewCustomer("Acme", "Lyon")
        Using f As New frmCustomer(sIndex)
            f.Show()
            f.txtCompanyName.Text = "Acme Ltd"
            f.btnSave.PerformClick()
        End Using
        Assert.Equal(New String() {"Acme Ltd"}, ListedCustomers())
        Assert.Equal(sIndex, cCustomer.CustomerIndex)
        Assert.Equal("Acme Ltd", cCustomer.CompanyName)
    End Sub

    ' A customer stored with empty fields, without its address row, or gone from the customer
    ' table reads with those fields empty.
    <Fact>
    Public Sub CustomerWithEmptyOrMissingRowsIsRead()
        FreshStores()
        Execute("INSERT INTO Customer ([Index], CompanyName, IndustryCode) VALUES (7, 'Plain', 'Oil')")
        Execute("INSERT INTO Address ([Index], City) VALUES (7, 'Lyon')")
        Execute("INSERT INTO Customer ([Index], CompanyName, IndustryCode) VALUES (8, 'Bare', 'Oil')")
        Using f As New frmCustomer("7")
            Assert.Equal("Lyon", f.txtCity.Text)
            Assert.Equal("", f.txtFAX.Text)
        End Using
        Using f As New frmCustomer("8")
            Assert.Equal("Bare", f.txtCompanyName.Text)
            Assert.Equal("", f.txtCity.Text)
            Assert.True(f.chkPrintAddress.Checked)
        End Using
        Using f As New frmCustomer("9")
            Assert.Equal("", f.txtCompanyName.Text)
        End Using
    End Sub

    ' Browsing goes in Index order and starts again after the last; the application stored with a
    ' deleted customer is left with none, and the current customer's link is cleared.
    <Fact>
    Public Sub DeletedCustomerIsGone()
        FreshStores()
        SaveNewCustomer("A", "") : SaveNewCustomer("B", "")
        Dim sLast As String = SaveNewCustomer("C", "")
        Execute("INSERT INTO Application (Title, CustomerId, CustomerName) VALUES ('Job', ?, 'C')", CInt(sLast))
        Using f As New frmCustomer("0")
            f.nextCustomer()
            f.Show()
            Assert.Equal("A", f.txtCompanyName.Text)
            f.btnNext.PerformClick()
            f.btnDelete.PerformClick()
            Assert.Equal("C", f.txtCompanyName.Text)
            Assert.Equal(sLast, cCustomer.CustomerIndex)
            f.btnDelete.PerformClick()
            Assert.Equal("A", f.txtCompanyName.Text)
        End Using
        Assert.Equal("", cCustomer.CustomerIndex)
        Assert.Equal(New String() {"A"}, ListedCustomers())
        Using f As New frmDataBaseOpen
            Assert.Equal(New String() {" "}, Listed(f, f.dsAppOpenOnly.Application, "CustomerName"))
        End Using
    End Sub

    ' The last row deleted, another row can still be chosen and deleted.
    <Fact>
    Public Sub DataBaseOpenListsApplicationsInOrderAndDeletesTheChosenOne()
        FreshStores()
        For Each sTitle As String In New String() {"First", "Second", "Third", "Fourth"}
            Execute("INSERT INTO Application (Title, CustomerId, CustomerName) VALUES (?, 0, ' ')", sTitle)
        Next
        Using f As New frmDataBaseOpen
            f.btnOpen.Text = "Delete"
            Assert.Equal(New String() {"First", "Second", "Third", "Fourth"}, Listed(f, f.dsApplicationReview.Application, "Title"))
            f.DataGrid1.CurrentRowIndex = 3
            f.btnOpen.PerformClick()
            f.DataGrid1.CurrentRowIndex = 1
            f.btnOpen.PerformClick()
            Assert.Equal(2, f.dsApplicationReview.Application.Rows.Count)
        End Using
        Using f As New frmDataBaseOpen
            Assert.Equal(New String() {"First", "Third"}, Listed(f, f.dsAppOpenOnly.Application, "Title"))
            f.DataGrid1.CurrentRowIndex = 1
            f.btnOpen.PerformClick()
            Assert.Equal(System.Windows.Forms.DialogResult.OK, f.btnOpen.DialogResult)
        End Using
    End Sub

    ' User gases are deleted from the fluid library the fluid lists come from; with none left
    ' there is nothing to delete.
    <Fact>
    Public Sub UserGasesAreDeletedFromTheFluidLibrary()
        ProgramFolder.Prepare()
        Using f As New frmDataBaseOpen
            f.btnOpen.Text = "Delete"
            Assert.Equal(New String() {"Ammonia", "Propane"}, Listed(f, f.dsOtherGas.OtherGas, "Name"))
            f.btnOpen.PerformClick()
            Assert.True(f.btnOpen.Enabled)
            f.btnOpen.PerformClick()
            Assert.False(f.btnOpen.Enabled)
        End Using
        Using f As New frmDataBaseOpen
            Assert.Empty(Listed(f, f.dsOtherGas.OtherGas, "Name"))
        End Using
        Using f As New frmDataBaseOpen
            Assert.Equal(New String() {"Ethylene Glycol", "Glycerin"}, Listed(f, f.dsOtherLiquid.OtherLiquid, "Name"))
        End Using
    End Sub

End Class
