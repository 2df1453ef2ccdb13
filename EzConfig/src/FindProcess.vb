''' <summary>
''' Looks up running processes by name, returning Nothing instead of throwing on failure; MyName
''' finds every process sharing the current one's name, itself included.
''' </summary>
Module FindProcess

    Public Function ByName(ByVal ProgramName As String) As Process()
        Try
            Return Process.GetProcessesByName(ProgramName)
        Catch
        End Try
        Return Nothing
    End Function

    Public Function MyName() As Process()
        Try
            Return ByName(Process.GetCurrentProcess().ProcessName)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
End Module
