' Finds inline meter candidates for the current application pipe. GetInlineMeter queries the
' inline table for sizes whose inside diameter lies near the pipe's inside diameter in inches. It
' appends one MODEL_M22 entry per matching row, smallest first, to the shared colSizedMeters
' collection without clearing it.
Option Strict Off
Option Explicit On
Module modCalculateInlineMeterSize
	
	Public Sub GetInlineMeter(ByRef oledbConnection As System.Data.OleDb.OleDbConnection, ByRef oledbDataAdapter As System.Data.OleDb.OleDbDataAdapter)
		Dim oSizedMeters As clsSizedMeters
		Dim dblApplicationPipeID As Double
		Dim dsDataSet As System.Data.DataSet
		Dim dvView As System.Data.DataView
		
		Dim lCount As Integer
		Dim lRecCount As Integer
		Dim sSQL As String
		
		Dim enUsNumbers As System.Globalization.NumberFormatInfo
		
		dsDataSet = New System.Data.DataSet
		dvView = New System.Data.DataView
		
		enUsNumbers = New System.Globalization.CultureInfo("en-US", False).NumberFormat
		
		dblApplicationPipeID = ConvertPipeID_To("in", cApplication.cPipeData)
		
		'    Obtain the information from the inline table
		sSQL = "SELECT inline.* FROM inline WHERE "
		'Add clause to do not include entries which are in the meter range of tolerance (ex. +/-10%)
		sSQL = sSQL & "(insidedia > " & (dblApplicationPipeID * 0.5).ToString("00000.0###", enUsNumbers) & ") AND "
		' Both bounds are exclusive and use en-US formatting so the SQL always has a period
		' decimal; a 4 in pipe gives insidedia > 00002.0 AND insidedia < 00007.0.
		sSQL = sSQL & "(insidedia < " & (dblApplicationPipeID * 1.75).ToString("00000.0###", enUsNumbers) & ")"
		
		oledbDataAdapter.SelectCommand.CommandText = sSQL
		
		If oledbConnection.State = ConnectionState.Closed Then
			oledbConnection.Open()
		Else
			oledbConnection.Close()
			oledbConnection.Open()
		End If
		oledbDataAdapter.Fill(dsDataSet)
		
		dvView.Table = dsDataSet.Tables(0)
		dvView.Sort = "InsideDia ASC"
		
		'Now create the number of elements in the sized meters array
		lRecCount = dvView.Count
		For lCount = 0 To lRecCount - 1
			oSizedMeters = New clsSizedMeters("MODEL_M22")
			
			oSizedMeters.cMeterM22.MeterSizeName = dvView.Item(lCount)("name")
			oSizedMeters.cMeterM22.MeterInsideDiameter = dvView.Item(lCount)("InsideDia")
			' The unit is fixed to inches, matching the inch pipe diameter used for the query
			' bounds.
			oSizedMeters.cMeterM22.MeterInsideDiameterUnit = "in"
			
			colSizedMeters.Add(oSizedMeters)
			oSizedMeters = Nothing
		Next lCount
		
        dvView.Dispose()
        dsDataSet.Dispose()
		
		oledbConnection.Close()
	End Sub
	
End Module
