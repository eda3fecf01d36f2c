' The program finds its databases, icons and help file in Application.StartupPath, which under the
' test host is the host's own folder, not the test output. Each test that runs the program's forms
' first lays fresh copies of those files there, from the build's output beside the tests.
Public Module ProgramFolder
    Public Sub Prepare()
        Dim sFrom As String = AppDomain.CurrentDomain.BaseDirectory
        Dim sTo As String = System.Windows.Forms.Application.StartupPath
        For Each sFile As String In Directory.GetFiles(sFrom, "*", SearchOption.AllDirectories)
            Dim sRelative As String = sFile.Substring(sFrom.Length).TrimStart("/"c, "\"c)
            If sRelative.StartsWith("Databases") OrElse sRelative.EndsWith(".ico") OrElse sRelative.EndsWith(".hlp") Then
                Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(sTo, sRelative)))
                File.Copy(sFile, Path.Combine(sTo, sRelative), True)
            End If
        Next
    End Sub
End Module
