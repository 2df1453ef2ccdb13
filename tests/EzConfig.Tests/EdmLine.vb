Imports System.Diagnostics
Imports System.IO
Imports System.Threading

''' <summary>
''' The serial line of a test: socat's pty pair in a fresh folder (COM1 for the program, EDM for the
''' device) and, when asked, the EDM stand-in (stubs/EDMDevice) on it. The folder becomes the current
''' directory, where the program opens "COM1". tests/run preloads build/ptyshim.so for Mono's SerialPort.
''' </summary>
Public Class EdmLine
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "edm-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_OldDir As String = Environment.CurrentDirectory
    Private ReadOnly m_Procs As New List(Of Process)

    Public Sub New(ByVal withDevice As Boolean, Optional ByVal deviceArgs As String = "")
        Directory.CreateDirectory(Folder)
        Start("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=EDM")
        WaitFile("EDM")
        If withDevice Then
            Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EDMDevice.exe") & """ EDM " & deviceArgs)
            WaitFile("EDMDevice.state")
        End If
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>
    ''' A value of the device's state file, once it equals expected or after 3 s.
    ''' </summary>
    Public Function State(ByVal key As String, ByVal expected As String) As String
        Dim value As String = Nothing
        For i As Integer = 1 To 30
            Try
                For Each l As String In File.ReadAllLines(Path.Combine(Folder, "EDMDevice.state"))
                    If l.StartsWith(key & "=") Then value = l.Substring(key.Length + 1)
                Next
            Catch ex As IOException
            End Try
            If value = expected Then Exit For
            Thread.Sleep(100)
        Next
        Return value
    End Function

    Private Sub Start(ByVal exe As String, ByVal args As String)
        Dim psi As New ProcessStartInfo(exe, args)
        psi.WorkingDirectory = Folder
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        m_Procs.Add(Process.Start(psi))
    End Sub

    Private Sub WaitFile(ByVal name As String)
        For i As Integer = 1 To 100
            If File.Exists(Path.Combine(Folder, name)) Then Return
            Thread.Sleep(50)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            EDM.Close()
        Finally
            Environment.CurrentDirectory = m_OldDir
            StopLine()
        End Try
    End Sub

    Private Sub StopLine()
        For Each p As Process In m_Procs
            Try
                p.Kill()
                p.WaitForExit(2000)
            Catch
            End Try
        Next
        Try
            Directory.Delete(Folder, True)
        Catch
        End Try
    End Sub
End Class
