' Event handlers for the meter specification form. Edits to the serial number or notes set
' bApplicationChangesMade and enable the store button, the toolbar button at index 6 and the store
' menu item; SetupSpecifiedMeter clears all four. Printing, preview and saving hand
' colSpecifiedMeters to frmPrint or StoreApplicationData, and toolbar clicks are routed by button
' Tag to the same routines as the menus. The remote cable length boxes turn a typed number into an
' "E4(nn)" mounting code, and the flange combos map a selection to a ProcessConnection_Flange
' code. Handlers that write to cCurrentlySpecifiedMeter rely on it having been set, for example by
' SetupSpecifiedMeter.
Option Strict Off
Option Explicit On

Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form
	
	' ***********************************************
	' * Specified Meter Form
	' *   Display the meter specifications.
	' ***********************************************
	
    Private Sub txtSerialNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerialNumber.TextChanged

        ' An edit to the serial number marks the application as changed and enables every store
        ' control: the button, the toolbar button at index 6 and the menu item.
        bApplicationChangesMade = True
        btnDatabaseStore.Enabled = True
        ToolBar1.Buttons.Item(6).Enabled = True
        Me.mnuStoreToDatabase.Enabled = True

    End Sub

    Private Sub txtSpecialNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpecialNotes.TextChanged

        ' Uses the same flag and the same three store controls as the serial number handler, so
        ' both handlers must change together if the set of store controls changes.
        bApplicationChangesMade = True
        btnDatabaseStore.Enabled = True
        ToolBar1.Buttons.Item(6).Enabled = True
        Me.mnuStoreToDatabase.Enabled = True

    End Sub

    Private Sub btnPrintSizing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSizing.Click
        PrintSizingData()
    End Sub

    ''' <summary>
    ''' Loads every specified meter into a new frmPrint and prints only when the print dialog
    ''' returns OK. The RFQ question follows either way. This routine has no Try, so a printing
    ''' error reaches the caller. The toolbar Print button also comes through here.
    ''' </summary>
    Private Sub PrintSizingData()
        Dim fmCustomerData As frmPrint = New frmPrint()
        fmCustomerData.PrintCustomerData(colSpecifiedMeters)
        Dim j As System.Windows.Forms.DialogResult = fmCustomerData.PrintDialog1.ShowDialog()
        If j = System.Windows.Forms.DialogResult.OK Then
            fmCustomerData.docApplication.Print()
        End If
        Dim mbrSendRFQ As MsgBoxResult
        ' The RFQ offer is made whether the print dialog was accepted or cancelled.
        mbrSendRFQ = MsgBox("Would you like to email for an RFQ?", MsgBoxStyle.YesNo, "RFQ")
        If mbrSendRFQ = MsgBoxResult.Yes Then
            SendEmailForQuote()
        End If
        fmCustomerData.Close()
        fmCustomerData.Dispose()
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintPreviewData()
    End Sub
    ''' <summary>
    ''' Any exception while loading or showing the preview gives one generic error box. The print
    ''' form is disposed on both paths.
    ''' </summary>
    Private Sub PrintPreviewData()
        Dim fmCustomerData As frmPrint = New frmPrint
        Try
            fmCustomerData.PrintPreviewCustomerData(colSpecifiedMeters)
            fmCustomerData.PrintPreviewDialog1.ShowDialog()
        Catch
            MsgBox("Print Error.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Error Printing")
        End Try
        fmCustomerData.Dispose()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim fmPrintData As frmPrint = New frmPrint()
        Try
            fmPrintData.PrintCustomerData(colSpecifiedMeters)
            ' Only this menu path allows printing to a file and choosing a page range.
            ' PrintSizingData uses the dialog's settings as they stand.
            fmPrintData.PrintDialog1.AllowPrintToFile = True
            fmPrintData.PrintDialog1.AllowSomePages = True
            Dim j As System.Windows.Forms.DialogResult = fmPrintData.PrintDialog1.ShowDialog()
            If j = System.Windows.Forms.DialogResult.OK Then
                fmPrintData.docApplication.Print()
            End If
        Catch
            MsgBox("Print Error.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Error Printing")
        End Try
        fmPrintData.Close()
        fmPrintData.Dispose()
    End Sub

    Public Sub AddToCollection()
        ' The 1-based position the meter will take; no key, as positions shift when one is deleted.
        iMeterIndex = colSpecifiedMeters.Count + 1
        ' iMeterIndex is taken before the Add, so it equals the count after the Add. For example,
        ' with two meters already stored, iMeterIndex becomes 3 and the new meter is item 3.
        colSpecifiedMeters.Add(cCurrentlySpecifiedMeter)
        bApplicationChangesMade = True
        btnDatabaseStore.Enabled = True
        ToolBar1.Buttons.Item(6).Enabled = True
        mnuStoreToDatabase.Enabled = True
    End Sub

    Public Sub SetupSpecifiedMeter(ByRef cMeter As clsSpecifiedMeter)

        ' Makes cMeter the current meter at position 1 and fills the controls from it before
        ' resetting the change state.
        cCurrentlySpecifiedMeter = cMeter
        iMeterIndex = 1

        UpdateForm(cCurrentlySpecifiedMeter)

        ' The reset comes after UpdateForm. If UpdateForm writes to txtSerialNumber or
        ' txtSpecialNotes, their TextChanged handlers set the flag and enable the store controls.
        ' Resetting afterwards leaves a freshly loaded meter counted as unchanged.
        bApplicationChangesMade = False
        btnDatabaseStore.Enabled = False
        ToolBar1.Buttons.Item(6).Enabled = False
        mnuStoreToDatabase.Enabled = False

    End Sub

    ''' <summary>
    ''' Sets cMeter.AvailableAccessories to the full accessory list for its ParentNumber minus every
    ''' row whose ordercode matches a selected accessory. For example, with A, B and C available and
    ''' A and C selected, only B remains. The method reads dsAvailableAccessories right after
    ''' LoadMeterAccessories and depends on that call to fill it.
    ''' </summary>
    Public Sub RemoveAvailableAccessories(ByRef cMeter As clsSpecifiedMeter)
        Dim dsSelectedAccs As DataSet
		Dim dsAllAccsCopy As DataSet
		
		dsSelectedAccs = cMeter.SelectedAccessories
        LoadMeterAccessories(cMeter.ParentNumber)
        ' Works on a copy, so the rows deleted below never touch dsAvailableAccessories itself.
        dsAllAccsCopy = dsAvailableAccessories.Copy()

        Dim i, j, k As Integer
        For j = 0 To dsSelectedAccs.Tables(0).Rows.Count - 1
            For k = 0 To dsAllAccsCopy.Tables(0).Rows.Count - 1
                ' Compares order codes as strings, taking only the first table of each DataSet. A
                ' selected code with no match leaves the list unchanged.
                If CStr(dsSelectedAccs.Tables(0).Rows(j).Item("ordercode")) = _
                    CStr(dsAllAccsCopy.Tables(0).Rows(k).Item("ordercode")) Then
                    ' AcceptChanges right after Delete removes the row from Rows. Without it the
                    ' row would stay with state Deleted, and reading its ordercode in the next
                    ' outer pass would throw. Exit For then stops the search, so at most one row
                    ' goes per selected accessory.
                    dsAllAccsCopy.Tables(0).Rows(k).Delete()
                    dsAllAccsCopy.AcceptChanges()
                    Exit For
                End If
            Next
        Next
        ' Stores a further copy, so the meter keeps its own DataSet rather than the working copy.
        cMeter.AvailableAccessories = dsAllAccsCopy.Copy
        ' Dispose is called on the object returned by cMeter.SelectedAccessories and on the shared
        ' dsAvailableAccessories.
        dsSelectedAccs.Dispose()
        dsAvailableAccessories.Dispose()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        ' ***********************************************************************
        '*Added the toolbar button for Help. What happens when button is clicked.
        '*Changed the word Search to Help due to the addition of the help toolbar
        '*1/5/2003
        '*DCsizing.mdb 2.0
        ' ***********************************************************************
        Select Case e.Button.Tag

            Case Is = "Print"
                ' Toolbar printing goes through PrintSizingData, so it asks the RFQ question and
                ' does not enable print-to-file, unlike the Print menu.
                PrintSizingData()

            Case Is = "PrintPreview"
                PrintPreviewData()

            Case Is = "DatabaseStore"
                StoreToDatabase()

            Case Is = "SaveFile"
                ' Passes the toolbar's event arguments on, typed as EventArgs. mnuSaveToFile_Click
                ' does not read either argument.
                Call mnuSaveToFile_Click(sender, e)

            Case Is = "SizingHelp"
                Help.ShowHelp(Me, helpfile)

        End Select

    End Sub
	
	Private Sub mnuQuoteEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuoteEmail.Click
		'Send email form for quote.

        If colSpecifiedMeters Is Nothing Then
            MsgBox("A meter has not been specified." & Chr(13) & _
            "Add the application parameters and specify a meter.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Application Error")

        Else
            SendEmailForQuote()

        End If

    End Sub

    Private Sub cbDoNotPrintMeter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDoNotPrintMeter.CheckedChanged
        ' The checkbox state is stored unchanged in PrintInfo each time it changes.
        cCurrentlySpecifiedMeter.PrintInfo = cbDoNotPrintMeter.Checked
    End Sub

    Private Sub mnuSaveToFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveToFile.Click
        ' Limits the dialog to .vta files. StoreApplicationData receives the full chosen path, and
        ' only when the user confirms.
        SaveFileDialog1.Filter = "Sizing Files (*.vta)|*.vta"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            StoreApplicationData(SaveFileDialog1.FileName)
        End If

    End Sub

    Private Sub mnuPrintHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintHeader.Click
        ' Shows print preferences modally and disposes the form as soon as it closes.
        Dim frmPrintHeaderData As frmPrintPreferences = New frmPrintPreferences()
        frmPrintHeaderData.ShowDialog()
        frmPrintHeaderData.Dispose()
    End Sub

    Private Sub mnuSizingHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSizingHelp.Click
        Help.ShowHelp(Me, helpfile)
    End Sub

    Private Sub txtSpecialNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpecialNotes.GotFocus
        ' Focus in the notes box enables the toolbar buttons at indexes 11 to 13 and the Cut, Copy
        ' and Paste menu items. No handler here disables them again.
        ToolBar1.Buttons.Item(11).Enabled = True
        ToolBar1.Buttons.Item(12).Enabled = True
        ToolBar1.Buttons.Item(13).Enabled = True
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub

    Private Sub txtSerialNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerialNumber.GotFocus
        ' Does the same as the notes handler, for the serial number box.
        ToolBar1.Buttons.Item(11).Enabled = True
        ToolBar1.Buttons.Item(12).Enabled = True
        ToolBar1.Buttons.Item(13).Enabled = True
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub

    Private Sub txtM23ElectronicsMounting_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtM23ElectronicsMounting.Enter
        ' Text that is exactly "E2" is kept. Any other content, including an earlier "E4(nn)", is
        ' cleared before the prompt for a length in feet.
        If txtM23ElectronicsMounting.Text <> "E2" Then
            txtM23ElectronicsMounting.Clear()
            MsgBox("Enter the remote cable length in feet.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Remote Cable Length")
            txtM23ElectronicsMounting.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Converts the typed length into the mounting code. An empty box becomes "E4()" and returns at
    ''' once, without updating the meter or calling UpdateForm. A numeric value above 50 is first
    ''' replaced by 50 in the default length format. The number is then rounded by CInt and written
    ''' as "E4(nn)". For example, "12.6" gives CInt 13 and "E4(13)", "75" is capped and gives
    ''' "E4(50)", and "0" gives "E4()" because format "##" shows zero as nothing.
    ''' </summary>
    Private Sub txtM23ElectronicsMounting_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtM23ElectronicsMounting.LostFocus

        If txtM23ElectronicsMounting.Text.Length = 0 Then
            txtM23ElectronicsMounting.Text = "E4()"
            Exit Sub
        End If

        Try
            Dim cLength As Double = CDbl(txtM23ElectronicsMounting.Text)
            If cLength > 50 Then
                txtM23ElectronicsMounting.Text = Format(50#, cDefaults.LengthDisplayDigitsFormat.ToString)
                MsgBox("The remote cable length cannot be above 50.0 feet." & Chr(13) & _
                    "The value has been placed at the maximum of 50.0 feet.", _
                    MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Cable Length Error")
            End If
            Dim sLength As String = txtM23ElectronicsMounting.Text
            ' CInt parses the capped text again, so a length above 50 only becomes "E4(50)" if the
            ' LengthDisplayDigitsFormat output is numeric text that CInt accepts.
            txtM23ElectronicsMounting.Text = "E4(" & Format(CInt(sLength), "##") & ")"

            ' The meter and the change flag are updated, and focus moves on, only when both
            ' conversions succeed.
            cCurrentlySpecifiedMeter.ElectronicsMounting = txtM23ElectronicsMounting.Text
            bApplicationChangesMade = True
            txtM23DisplayOption.Focus()

        Catch

            ' Text that already starts with "E4" or "E2" is kept silently. CDbl throws on such
            ' codes, for example when focus leaves without an edit. Anything else produces the
            ' format warning and is reset to "E4()" without touching the meter.
            If Strings.Left(txtM23ElectronicsMounting.Text, 2) = "E4" Or _
                Strings.Left(txtM23ElectronicsMounting.Text, 2) = "E2" Then
            Else
                MsgBox("Value entered was not in the correct format." & Chr(13) & _
                    "Check the format.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, _
                    "Cable Length Value Error")
                txtM23ElectronicsMounting.Text = "E4()"
            End If
        End Try
        ' Every path except the empty-box exit redraws the form from the current meter.
        UpdateForm(cCurrentlySpecifiedMeter)
    End Sub
    Private Sub txtM23ElectronicsMounting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtM23ElectronicsMounting.KeyPress

        ' Lets through only digits, comma, period and backspace. A comma that gets through is read
        ' by CDbl under the current culture.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar.ToString <> "," And _
            e.KeyChar.ToString <> "." And e.KeyChar.ToString <> Chr(8) Then
            e.Handled = True
        End If

    End Sub
    Private Sub txtM22ElectronicsMountingM22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtM22ElectronicsMountingM22.Enter
        ' Mirrors the M23 Enter handler for the M22 box. The two should be kept in step.
        If txtM22ElectronicsMountingM22.Text <> "E2" Then
            txtM22ElectronicsMountingM22.Clear()
            MsgBox("Enter the remote cable length in feet.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Remote Cable Length")
            txtM22ElectronicsMountingM22.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Has the same conversion, 50-foot cap, "E4(nn)" format and fallbacks as the M23 LostFocus
    ''' handler. On success focus moves to txtM22DisplayOption.
    ''' </summary>
    Private Sub txtM22ElectronicsMountingM22_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtM22ElectronicsMountingM22.LostFocus

        If txtM22ElectronicsMountingM22.Text.Length = 0 Then
            txtM22ElectronicsMountingM22.Text = "E4()"
            Exit Sub
        End If

        Try
            Dim cLength As Double = CDbl(txtM22ElectronicsMountingM22.Text)
            If cLength > 50 Then
                txtM22ElectronicsMountingM22.Text = Format(50#, cDefaults.LengthDisplayDigitsFormat.ToString)
                MsgBox("The remote cable length cannot be above 50.0 feet." & Chr(13) & _
                    "The value has been placed at the maximum of 50.0 feet.", _
                    MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Cable Length Error")
            End If
            Dim sLength As String = txtM22ElectronicsMountingM22.Text
            txtM22ElectronicsMountingM22.Text = "E4(" & Format(CInt(sLength), "##") & ")"

            cCurrentlySpecifiedMeter.ElectronicsMounting = txtM22ElectronicsMountingM22.Text
            bApplicationChangesMade = True
            txtM22DisplayOption.Focus()

        Catch

            If Strings.Left(txtM22ElectronicsMountingM22.Text, 2) = "E4" Or _
                Strings.Left(txtM22ElectronicsMountingM22.Text, 2) = "E2" Then
            Else
                MsgBox("Value entered was not in the correct format." & Chr(13) & _
                    "Check the format.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, _
                    "Cable Length Value Error")
                txtM22ElectronicsMountingM22.Text = "E4()"
            End If
        End Try
        UpdateForm(cCurrentlySpecifiedMeter)
    End Sub
    Private Sub txtM22ElectronicsMountingM22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtM22ElectronicsMountingM22.KeyPress
        ' Same key filter as the M23 cable length box.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar.ToString <> "," And _
            e.KeyChar.ToString <> "." And e.KeyChar.ToString <> Chr(8) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' One handler serves both the store menu item and the store button.
    ''' </summary>
    Private Sub mnuStoreToDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStoreToDatabase.Click, btnDatabaseStore.Click
        StoreToDatabase()
    End Sub

    Private Sub cboM22Flange_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM22Flange.SelectionChangeCommitted
        ' Maps the flange list position to a code. When the size index is above 6 the position is
        ' shifted up by one. For example, with size index 8, position 2 becomes 3 and gives "H".
        ' With a small size, position 0 stays 0 and the method exits without changing the meter.
        Dim FlangeIndex As Integer = cboM22Flange.SelectedIndex

        If cboM22Size.SelectedIndex > 6 Then
            FlangeIndex = FlangeIndex + 1
        End If

        If FlangeIndex <= 0 Then
            Exit Sub
        End If

        Dim sWarning As String = ""
        ' A shifted index above 6 matches no case and leaves the meter's flange code unchanged,
        ' but TestProcessConnection and SetupMeterFlange still run.
        Select Case FlangeIndex

            Case 1
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "F"
            Case 2
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "G"
            Case 3
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "H"
            Case 4
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "FD"
            Case 5
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "GD"
            Case 6
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "HD"

        End Select

        TestProcessConnection(cCurrentlySpecifiedMeter, sWarning)
        Call SetupMeterFlange()

    End Sub

    Private Sub cboM23ProcessConnection_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23ProcessConnection.SelectionChangeCommitted
        ' InStr returns 0 when "Flange" is absent, so other connection types leave the meter
        ' unchanged here.
        Dim iValue As Integer = InStr(cboM23ProcessConnection.Text, "Flange")
        If iValue <= 0 Then
            Exit Sub
        End If


        Dim sWarning As String = ""
        Dim fIndex As Integer
        ' Matches the exact description text, so the combo text must equal one of these strings
        ' for the code to be set.
        Select Case cboM23ProcessConnection.Text

            Case "Compression, 2 inch 150# Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "CF"
            Case "Compression, DN 50 PN 16 Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "CFD"
            Case "Compression, 2 inch 300# Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "CG"
            Case "Compression, DN 50 PN 40 Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "CGD"
            Case "Compression, 2 inch 600# Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "CH"
            Case "Compression, DN 50 PN 64 Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "CHD"
            Case "Packing Gland, 2 inch 150# Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PF"
            Case "Packing Gland, DN 50 PN 16 Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PFD"
            Case "Packing Gland, 2 inch 300# Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PG"
            Case "Packing Gland, DN 50 PN 40 Flange"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PGD"
            Case "Packing Gland, 2 inch 150# Flange, Retractor"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PFR"
            Case "Packing Gland, DN 50 PN 16 Flange, Retractor"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PFDR"
            Case "Packing Gland, 2 inch 300# Flange, Retractor"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PGR"
            Case "Packing Gland, DN 50 Pn 40 Flange, Retractor"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PGDR"
            Case "Packing Gland, 2 inch 600# Flange, Retractor"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PHR"
            Case "Packing Gland, DN 50 PN 64 Flange, Retractor"
                cCurrentlySpecifiedMeter.ProcessConnection_Flange = "PHDR"

        End Select

        TestProcessConnection(cCurrentlySpecifiedMeter, sWarning)

        ' Sorting by ordercode lets Find look up the meter's code after TestProcessConnection. The
        ' combo then shows that row's description. Find returns -1 when no ordercode matches, so
        ' each code set above must exist in M23_featurelist.
        Dim fdView As DataView = New DataView
        fdView.Table = dsgDataSetMeters.Tables("M23_featurelist")
        fdView.Sort = "ordercode ASC"

        fIndex = fdView.Find(cCurrentlySpecifiedMeter.ProcessConnection_Flange.ToString)
        cboM23ProcessConnection.Text = fdView(fIndex).Item("description")

    End Sub

    Private Sub mnuChangeUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChangeUnits.Click
        ' Shows the units dialog modally and disposes it when it closes.
        Dim frmChangeUnitsLocal As frmChangeUnits = New frmChangeUnits
        frmChangeUnitsLocal.ShowDialog()
        frmChangeUnitsLocal.Dispose()

    End Sub


    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        ' The Options menu hands unit updates to the application form rather than handling them on
        ' this form.
        fmApplicationForm.UpdateUserUnits()
    End Sub

    Private Sub txtSpecifiedMeterWarnings_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpecifiedMeterWarnings.TextChanged

    End Sub

    Private Sub txtM23ElectronicsMounting_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM23ElectronicsMounting.TextChanged

    End Sub

    Private Sub txtM22ElectronicsMountingM22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM22ElectronicsMountingM22.TextChanged

    End Sub

    Private Sub txtM23ProbeLength_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM23ProbeLength.TextChanged

    End Sub

    Private Sub txtM23ElectronicsMounting_StyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM23ElectronicsMounting.StyleChanged

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

    End Sub
End Class
