' A debug message window that shows messages in a list and, when the DebugLog setting is on, also
' appends them to a log file. Write splits a message into lines, shows the form, adds each line to
' the list and writes it to the log, opening the file on first use. CloseLog flushes and closes
' that file and moves it into a given folder. Closing the form deletes the log file if it is still
' at its starting relative path, so a log is kept only if CloseLog ran first.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO


Public Class DbgMsg

  Private DbgLog As StreamWriter
  Private DbgLogName As String

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

  Public Sub UpdateWindowPostion(ByRef parent As System.Windows.Forms.Form)
    Me.Location = New System.Drawing.Point(parent.Location.X, parent.Location.Y + parent.Height)
    Dbg.BringToFront()
  End Sub

  Public Sub Write(ByVal msg As String)
    Dim a As Integer

    ' Splits on carriage return only, so "a" & vbCrLf & "b" gives "a" and a second item that
    ' starts with the line feed.
    Dim strMsgs() As String = msg.Split(CChar(vbCr))
    Dim txt As String

    Me.Visible = True

    For a = 0 To strMsgs.Length - 1 Step 1
      Msgs.Items.Add(strMsgs(a))
      If My.Settings.DebugLog Then
        Try
          ' The file name is fixed at the first logged line and reused until CloseLog clears
          ' DbgLog; file errors are ignored so the message still shows.
          If DbgLog Is Nothing Then
            txt = Now.ToString("yyyyMMdd-HHmmss")
            DbgLogName = "EzCfg_" & txt & ".Log"
            DbgLog = File.AppendText(DbgLogName)
          End If
          DbgLog.WriteLine(strMsgs(a))
        Catch ex As Exception

        End Try
      End If
    Next

    ' Selecting the last item scrolls the list to the newest line.
    Msgs.SelectedIndex = Msgs.Items.Count - 1
    If AutoLoad Then Me.TopMost = True
  End Sub

  Private Sub DbgMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Saved sizes are applied only when both exceed 50, so a zero or unset setting keeps the
    ' designer size.
    If My.Settings.DbgWindowSizeX > 50 And My.Settings.DbgWindowSizeY > 50 Then
      Me.Width = My.Settings.DbgWindowSizeX
      Me.Height = My.Settings.DbgWindowSizeY
    End If
  End Sub

  Public Sub CloseLog(ByVal NewDir As String)
    Dim FullPath As String

    If (Not DbgLog Is Nothing) Then
      DbgLog.Flush()
      DbgLog.Close()
      DbgLog = Nothing
      Try
        If Not Directory.Exists(NewDir) Then
          Directory.CreateDirectory(NewDir)
        End If

        If File.Exists(DbgLogName) Then
          FullPath = Path.Combine(NewDir, DbgLogName)
          File.Move(DbgLogName, FullPath)
        End If
      Catch ex As Exception
      End Try
    End If
  End Sub

  Private Sub DbgMsg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    If File.Exists(DbgLogName) Then File.Delete(DbgLogName)
  End Sub

End Class
