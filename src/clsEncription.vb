Option Compare Text
Option Strict Off
Option Explicit On
Public Class clsEncription
    Private sEncriptionKey As String
    ''' <summary>
    ''' UTF-16 code units of the key text, built once in New; the cipher cycles through them.
    ''' </summary>
    Private iUnicodeEncriptionKeyArray() As Integer
    ''' <summary>
    ''' Current position in the key array, shared by both directions and kept between calls. A
    ''' string decrypts correctly only when the counter is where it was when that string was
    ''' encrypted, as on two fresh instances.
    ''' </summary>
    Private iEncKeyCounter As Integer
    Public Function EncriptString(ByVal sInput As String) As String
        Dim iUnicodeArray() As Integer
        Dim i As Integer
        Dim sOutput As String
        Try
            'convert string to byte array to unicode
            ConvertByteArrayToUnicode(sInput, iUnicodeArray)
            'add unicode values
            For i = 0 To UBound(iUnicodeArray)
                ' Each character code gets the next key code added, wrapping to the first key code
                ' after the last. With key codes k0 and k1 and the input "AB" (65, 66), the sums
                ' are 65+k0 and 66+k1.
                iUnicodeArray(i) = iUnicodeArray(i) + iUnicodeEncriptionKeyArray(iEncKeyCounter)
                iEncKeyCounter = iEncKeyCounter + 1
                If iEncKeyCounter >= iUnicodeEncriptionKeyArray.Length Then
                    iEncKeyCounter = 0
                End If
            Next
            'convert to string with encoded numbers
            sOutput = ""
            For i = 0 To UBound(iUnicodeArray)
                ' Every number is followed by a space, including the last one, which DecriptString
                ' relies on.
                sOutput = sOutput & CStr(iUnicodeArray.GetValue(i)) & " "
            Next
        Catch
            ' Any exception, such as from Nothing input, yields an empty string.
            EncriptString = ""
            Exit Function
        End Try
        EncriptString = sOutput
    End Function
    Private Sub ConvertByteArrayToUnicode(ByRef sInput As String, ByRef iUnicodeArray() As Integer)
        Dim uniEncoding As System.Text.Encoding = System.Text.Encoding.Unicode

        ' Convert the string into a byte[]
        Dim byteArray As Byte() = uniEncoding.GetBytes(sInput)
        Dim iNumberEntries As Integer
        Dim i As Integer
        'redimension unicode array
        ReDim iUnicodeArray(byteArray.Length \ 2 - 1)
        'read bytes of each letter
        iNumberEntries = 0
        For i = 0 To UBound(byteArray) Step 2
            ' Encoding.Unicode is little-endian, so the second byte of each pair is the high byte:
            ' "A" gives bytes 65, 0 and code 65.
            iUnicodeArray(iNumberEntries) = (256 * CInt(byteArray(i + 1)) + byteArray(i))
            iNumberEntries = iNumberEntries + 1
        Next
    End Sub
    Public Function DecriptString(ByVal sInput As String) As String
        Dim iStrArray() As Integer
        Dim sStringToWork As String
        Dim i As Integer
        Dim iPos As Integer
        Dim iNumberEntries As Integer
        Dim i2 As Integer
        Dim sOutput As String
        Try
            sStringToWork = sInput
            iPos = 0
            iNumberEntries = 0
            ' This first pass counts the space-terminated numbers so that the array can be sized.
            While sStringToWork.Length > 0
                iPos = InStr(sStringToWork, " ")
                If iPos = 0 Then Exit While
                iNumberEntries = iNumberEntries + 1
                sStringToWork = Mid(sStringToWork, iPos + 1)
            End While
            ReDim iStrArray(iNumberEntries - 1)
            'load numbers in iUnicodeArray
            sStringToWork = sInput
            iNumberEntries = 0
            While sStringToWork.Length > 0
                iPos = InStr(sStringToWork, " ")
                ' Text after the last space has no terminating space, so Left gets a negative
                ' length and throws, and the method returns an empty string.
                iStrArray(iNumberEntries) = CInt(Left(sStringToWork, iPos - 1))
                'take out number just read
                sStringToWork = Mid(sStringToWork, iPos + 1)
                iNumberEntries = iNumberEntries + 1
            End While
            'substract unicode values
            For i = 0 To UBound(iStrArray)
                ' Subtracting the key codes in the same cycle as EncriptString restores the
                ' original codes only when the counter matches.
                iStrArray(i) = iStrArray(i) - CInt(iUnicodeEncriptionKeyArray.GetValue(iEncKeyCounter))
                iEncKeyCounter = iEncKeyCounter + 1
                If iEncKeyCounter >= iUnicodeEncriptionKeyArray.Length Then
                    iEncKeyCounter = 0
                End If
            Next
            'convert to unicode characters
            sOutput = ""
            For i2 = 0 To UBound(iStrArray)
                sOutput = sOutput & Chr(CInt(iStrArray.GetValue(i2)))
            Next
        Catch
            DecriptString = "" 'error has ocurred
            Exit Function
        End Try
        DecriptString = sOutput
    End Function
    Public Sub New()
        sEncriptionKey = "This Encription Key"
        iEncKeyCounter = 0
        ' The key codes are prepared with the same conversion that is used for input text.
        ConvertByteArrayToUnicode(sEncriptionKey, iUnicodeEncriptionKeyArray)
    End Sub
End Class
