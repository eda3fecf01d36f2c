Option Strict Off
Option Explicit On
Module modCalcInsertionMeterSize
	
	Public Sub GetInsertionMeter(ByRef oledbConnection As System.Data.OleDb.OleDbConnection, ByRef oledbDataAdapter As System.Data.OleDb.OleDbDataAdapter)
		Dim sApplicationPipeType As String
		
		sApplicationPipeType = cApplication.cPipeData.ApplicationPipeType
		If sApplicationPipeType = "ANSI Pipe" Then
			CalcInsertion_STD_Pipe(oledbConnection, oledbDataAdapter)
		ElseIf sApplicationPipeType = "DIN Pipe" Then 
			CalcDIN_Pipe(oledbConnection, oledbDataAdapter)
		ElseIf sApplicationPipeType = "Other" Then 
			' Other pipe gets a candidate only above 1.939 in, the same lower cutoff the ANSI
			' query uses. At or below it, nothing is added.
			If ConvertPipeID_To("in", cApplication.cPipeData) > 1.939 Then
				CalcOtherPipe()
			End If
		End If
		
	End Sub
	
	Private Sub CalcInsertion_STD_Pipe(ByRef oledbConnection As System.Data.OleDb.OleDbConnection, ByRef oledbDataAdapter As System.Data.OleDb.OleDbDataAdapter)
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
		
		'    Obtain the information from the pipeschedule table
		sSQL = "SELECT pipeschedule.* FROM pipeschedule WHERE "
		' Candidates lie between 0.5x and 1.25x the pipe ID and above 1.939 in. For a 4.026 in ID
		' the query becomes diameter < 00005.0325 and diameter > 00002.013. The en-US format keeps
		' a point as the decimal separator whatever the user's culture is.
		sSQL = sSQL & "(diameter < " & (dblApplicationPipeID * 1.25).ToString("00000.0###", enUsNumbers) & ") AND "
		'Add clause to do not include entries which are in the meter range of tolerance (ex. +/-10%)
		sSQL = sSQL & "(diameter > " & (dblApplicationPipeID * 0.5).ToString("00000.0###", enUsNumbers) & ") AND "
		'Add clause to do not include entries which are the smallest inline (inline 150A = 1.939; For 2" they are larger)
		sSQL = sSQL & "(diameter > " & (1.939).ToString("00000.0###", enUsNumbers) & ") AND "
		'Add clause to find just the correct schedule
		sSQL = sSQL & "schedule = ?"
		
		oledbDataAdapter.SelectCommand.CommandText = sSQL
		oledbDataAdapter.SelectCommand.Parameters.Clear()
		' OLE DB binds "?" by position, so the name "@schedule" is not matched. A schedule of
		' Nothing is sent as an empty string and then matches no rows unless the table holds empty
		' schedules.
		oledbDataAdapter.SelectCommand.Parameters.AddWithValue("@schedule", If(cApplication.cPipeData.ApplicationPipeSchedule, ""))
		
		If oledbConnection.State = ConnectionState.Closed Then
			oledbConnection.Open()
		Else
			oledbConnection.Close()
			oledbConnection.Open()
		End If
		oledbDataAdapter.Fill(dsDataSet)
		' The shared adapter is reused by other queries that set only CommandText, so the schedule
		' parameter must not stay attached.
		oledbDataAdapter.SelectCommand.Parameters.Clear()
		
		dvView.Table = dsDataSet.Tables(0)
		' Sorting ascending adds candidates smallest first.
		dvView.Sort = "diameter ASC"
		
		'Now create the number of elements in the sized meters collection
		lRecCount = dvView.Count
		For lCount = 0 To lRecCount - 1
			oSizedMeters = New clsSizedMeters("MODEL_M23")
			
			oSizedMeters.cMeterM23.MeterSizeName = dvView.Item(lCount)("nominalod")
			oSizedMeters.cMeterM23.MeterInsideDiameter = dvView.Item(lCount)("diameter")
			oSizedMeters.cMeterM23.MeterInsideDiameterUnit = "in"
			oSizedMeters.cMeterM23.MeterWallThickness = dvView.Item(lCount)("wallthickness")
			
			oSizedMeters.cMeterM23.MeterSchedule = dvView.Item(lCount)("schedule")
			
			' Area is pi times (ID/2)^2. A 4.0 in ID gives about 12.566.
			oSizedMeters.cMeterM23.MeterInsideArea = CONST_PI * ((oSizedMeters.cMeterM23.MeterInsideDiameter / 2) ^ 2)
			oSizedMeters.cMeterM23.MeterInsideAreaUnit = "in"
			
			' Meters are appended, and nothing here clears earlier entries.
			colSizedMeters.Add(oSizedMeters)
			oSizedMeters = Nothing
		Next lCount
		
		oSizedMeters = Nothing
		
        dvView.Dispose()
        dsDataSet.Dispose()
		
		oledbConnection.Close()
		
	End Sub
	
	Private Sub CalcDIN_Pipe(ByRef oledbConnection As System.Data.OleDb.OleDbConnection, ByRef oledbDataAdapter As System.Data.OleDb.OleDbDataAdapter)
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
		
		' DIN works in mm, so the bounds are mm and the smallest inline cutoff is 51 mm. There is
		' no schedule filter.
		dblApplicationPipeID = ConvertPipeID_To("mm", cApplication.cPipeData)
		
		'    Obtain the information from the pipesdin table
		sSQL = "SELECT pipesdin.* FROM pipesdin WHERE "
		sSQL = sSQL & "(insidedia < " & (dblApplicationPipeID * 1.25).ToString("0000.0###", enUsNumbers) & ") AND "
		'Add clause to do not include entries which are in the meter range of tolerance (ex. +/-10%)
		sSQL = sSQL & "(insidedia > " & (dblApplicationPipeID * 0.5).ToString("0000.0###", enUsNumbers) & ") AND "
		'Add clause to do not include entries which are the smallest inline (inline DN50 = 51)
		sSQL = sSQL & "(insidedia > " & METRIC_TWO_INCH.ToString("0000.0###", enUsNumbers) & ")"
		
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
		
		'Now create the number of elements in the sized meters collection
		lRecCount = dvView.Count
		For lCount = 0 To lRecCount - 1
			oSizedMeters = New clsSizedMeters("MODEL_M23")
			
			' The size name is built from the dn column, for example "DN 80".
			oSizedMeters.cMeterM23.MeterSizeName = "DN " & dvView.Item(lCount)("dn")
			
			oSizedMeters.cMeterM23.MeterInsideDiameter = dvView.Item(lCount)("InsideDia")
			oSizedMeters.cMeterM23.MeterInsideDiameterUnit = "mm"
			
			oSizedMeters.cMeterM23.MeterInsideArea = CONST_PI * ((oSizedMeters.cMeterM23.MeterInsideDiameter / 2) ^ 2)
			oSizedMeters.cMeterM23.MeterInsideAreaUnit = "mm"
			
			colSizedMeters.Add(oSizedMeters)
			oSizedMeters = Nothing
		Next lCount
		
		oSizedMeters = Nothing
		
        dvView.Dispose()
        dsDataSet.Dispose()
		
		oledbConnection.Close()
		
	End Sub
	
	Public Sub CalcOtherPipe()
		Dim oSizedMeters As clsSizedMeters
		
		oSizedMeters = New clsSizedMeters("MODEL_M23")
		
		'set the name of the meter
		oSizedMeters.cMeterM23.MeterSizeName = Format(cApplication.cPipeData.PipeInsideDiameter, cDefaults.LengthDisplayDigitsFormat.ToString) & cApplication.cPipeData.ApplicationPipeUnits
		' The user's own ID and units are used unchanged, giving exactly one candidate named by
		' the formatted ID followed by the unit text.
		oSizedMeters.cMeterM23.MeterInsideDiameter = cApplication.cPipeData.PipeInsideDiameter
		oSizedMeters.cMeterM23.MeterInsideDiameterUnit = cApplication.cPipeData.ApplicationPipeUnits
		oSizedMeters.cMeterM23.MeterInsideArea = CONST_PI * ((oSizedMeters.cMeterM23.MeterInsideDiameter / 2) ^ 2)
		oSizedMeters.cMeterM23.MeterInsideAreaUnit = cApplication.cPipeData.ApplicationPipeUnits
		
		'add the new meter to the collection of sized meters
		colSizedMeters.Add(oSizedMeters)
		oSizedMeters = Nothing
		
	End Sub
End Module
