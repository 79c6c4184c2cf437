' Stand-in for the ICA client's launcher, which can't be had here. Started with an ICA file's path,
' it prints the session that the file asks for instead of opening it, and deletes the file when the
' file holds RemoveICAFile=Yes.
Module Launcher

    Sub Main(ByVal args() As String)
        Dim sections As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Dim current As Dictionary(Of String, String) = Nothing
        For Each line As String In File.ReadAllLines(args(0))
            line = line.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                current = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                sections(line.Substring(1, line.Length - 2)) = current
            ElseIf current IsNot Nothing AndAlso line.Contains("=") Then
                current(line.Substring(0, line.IndexOf("=")).Trim()) = line.Substring(line.IndexOf("=") + 1).Trim()
            End If
        Next
        Dim client As Dictionary(Of String, String) = Section(sections, "WFClient")
        Dim entry As String = Section(sections, "ApplicationServers").Keys.FirstOrDefault()
        Dim app As Dictionary(Of String, String) = Section(sections, entry)
        Dim browser As String = Value(client, "HttpBrowserAddress") & Value(client, "TcpBrowserAddress") & Value(app, "LocHttpBrowserAddress")
        Console.WriteLine("ICA session " & entry & ": Address=" & Value(app, "Address") &
            " InitialProgram=" & Value(app, "InitialProgram") & " BrowserProtocol=" & Value(app, "BrowserProtocol") &
            " BrowserAddress=" & browser)
        If Value(client, "RemoveICAFile") = "Yes" Then File.Delete(args(0))
    End Sub

    Private Function Section(ByVal sections As Dictionary(Of String, Dictionary(Of String, String)), ByVal name As String) As Dictionary(Of String, String)
        If name IsNot Nothing AndAlso sections.ContainsKey(name) Then Return sections(name)
        Return New Dictionary(Of String, String)
    End Function

    Private Function Value(ByVal section As Dictionary(Of String, String), ByVal key As String) As String
        If section.ContainsKey(key) Then Return section(key)
        Return ""
    End Function

End Module
