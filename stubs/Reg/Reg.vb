' Stand-in for Windows' REG.EXE, which can't be had here. It knows the two commands DaltaTo runs,
' on keys under HKEY_CURRENT_USER of the registry that Mono keeps for this user:
'   REG COPY "HKEY_CURRENT_USER\source" "HKEY_CURRENT_USER\destination" [/s] [/f]   values, and subkeys with /s;
'       a key onto itself is refused, and an existing destination is overwritten only with /f or a Yes on the console
'   REG DELETE "HKEY_CURRENT_USER\key" /f                                      the key and all below it
Module Reg

    Function Main(ByVal args() As String) As Integer
        Try
            Select Case args(0).ToUpperInvariant()
                Case "COPY"
                    Using source As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath(args(1)))
                        If source Is Nothing Then Throw New ArgumentException("The system was unable to find the specified registry key.")
                        If String.Equals(KeyPath(args(1)), KeyPath(args(2)), StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("A key can't be copied onto itself.")
                        If Array.IndexOf(args, "/f") < 0 AndAlso Registry.CurrentUser.OpenSubKey(KeyPath(args(2))) IsNot Nothing Then
                            Console.Write("Overwrite the values of " & args(2) & " (Yes/No)? ")
                            If Not If(Console.ReadLine(), "").StartsWith("y", StringComparison.OrdinalIgnoreCase) Then Throw New OperationCanceledException("The operation was cancelled.")
                        End If
                        Using destination As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath(args(2)))
                            Copy(source, destination, Array.IndexOf(args, "/s") > 0)
                        End Using
                    End Using
                Case "DELETE"
                    Registry.CurrentUser.DeleteSubKeyTree(KeyPath(args(1)))
                Case Else
                    Throw New ArgumentException("Invalid syntax.")
            End Select
            Console.WriteLine("The operation completed successfully.")
            Return 0
        Catch ex As Exception
            Console.WriteLine("ERROR: " & ex.Message)
            Return 1
        End Try
    End Function

    ' The path below HKEY_CURRENT_USER of a full key name.
    Private Function KeyPath(ByVal name As String) As String
        Const root As String = "HKEY_CURRENT_USER\"
        If Not name.StartsWith(root, StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("Invalid key name.")
        Return name.Substring(root.Length)
    End Function

    Private Sub Copy(ByVal source As RegistryKey, ByVal destination As RegistryKey, ByVal subkeys As Boolean)
        For Each name As String In source.GetValueNames()
            destination.SetValue(name, source.GetValue(name), source.GetValueKind(name))
        Next
        If Not subkeys Then Return
        For Each name As String In source.GetSubKeyNames()
            Using child As RegistryKey = source.OpenSubKey(name), target As RegistryKey = destination.CreateSubKey(name)
                Copy(child, target, True)
            End Using
        Next
    End Sub

End Module
