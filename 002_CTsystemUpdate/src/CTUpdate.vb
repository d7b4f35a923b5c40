' Drives a self-update from a status text file in the startup folder: it runs only while that file
' reads "G". On load it takes the size of the backed-up executable as the expected length, then
' starts a background worker and a polling timer. The worker reads a link from a downloaded text
' file, downloads the executable beside the program, deletes the backup only if no error was
' raised, and writes "1". The timer turns the downloaded file's size into a percentage and, once
' the status reads "1", starts the new executable and closes the form.
Imports Bunifu
Imports System.Net

Public Class CTUpdate

    Dim ExpectedBytes As Long = 0
    Dim DownloadedBytes As Long = 0
    ''' <summary>
    ''' Shared signal between the worker, the timer and the closing handler: "G" allows the update,
    ''' "1" marks it finished.
    ''' </summary>
    Dim CheckStatus As String = Application.StartupPath & "\UpdateControl.txt"
    Dim Dir As String = Application.StartupPath

    Private Sub CTUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '檢查狀態
        Dim UpdateStatus As String = My.Computer.FileSystem.ReadAllText(CheckStatus)
        ' Any other content ends the whole application at once through End, so the form never
        ' appears.
        If UpdateStatus <> "G" Then
            End
        End If

        '取得檔案長度
        If My.Computer.FileSystem.FileExists(Dir & "\CTBackup\iStrategy.exe") Then
            ' For example, if the backup is 40000 bytes and 30000 have been downloaded, the bar
            ' shows 75; without a backup, 40000 is assumed.
            ExpectedBytes = FileLen(Dir & "\CTBackup\iStrategy.exe")
        Else
            ExpectedBytes = 40000
        End If

        '開始背景
        BackgroundWorker1.RunWorkerAsync() '開始下載
        CircleProgressbar1.animated = True
        Timer1.Start() '開始偵測下載百分比

    End Sub
    Private Sub CTUpdate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Leaving "1" means a later start fails the "G" check in Load and exits immediately.
        My.Computer.FileSystem.WriteAllText(Dir & "\UpdateControl.txt", "1", False)
    End Sub

    Dim versionbody() As String '匯入寫好的版本資訊檔
    Dim version() As String '儲存版本資訊
    Private Sub CTUpdate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        On Error Resume Next
        Dim VersionFile As String = Dir & "\iStrategyVersion.txt"
        versionbody = Split(My.Computer.FileSystem.ReadAllText(VersionFile), vbCrLf)
        ' The heading is replaced only while it still shows the placeholder "V".
        If Button_head.Text = "V" Then
            Button_head.Text = versionbody(0)
        End If
        version = Split(versionbody(1), "|")
        ' Only the first ten entries get a button; any further entries are ignored.
        For i = 0 To version.Length - 1
            Select Case i
                Case 0
                    Button_01.Text = version(i)
                    BunifuTransition1.ShowSync(Button_01)
                Case 1
                    Button_02.Text = version(i)
                    BunifuTransition1.ShowSync(Button_02)
                Case 2
                    Button_03.Text = version(i)
                    BunifuTransition1.ShowSync(Button_03)
                Case 3
                    Button_04.Text = version(i)
                    BunifuTransition1.ShowSync(Button_04)
                Case 4
                    Button_05.Text = version(i)
                    BunifuTransition1.ShowSync(Button_05)
                Case 5
                    Button_06.Text = version(i)
                    BunifuTransition1.ShowSync(Button_06)
                Case 6
                    Button_07.Text = version(i)
                    BunifuTransition1.ShowSync(Button_07)
                Case 7
                    Button_08.Text = version(i)
                    BunifuTransition1.ShowSync(Button_08)
                Case 8
                    Button_09.Text = version(i)
                    BunifuTransition1.ShowSync(Button_09)
                Case 9
                    Button_10.Text = version(i)
                    BunifuTransition1.ShowSync(Button_10)
            End Select
        Next
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim DownloadPercent As Int16 = 0
        DownloadedBytes = FileLen(Dir & "\iStrategy.exe") '已下載的長度

        ' Format rounds to a whole number. Values over 100 are clamped because the new file can be
        ' larger than the backup.
        DownloadPercent = Format((DownloadedBytes / ExpectedBytes * 100), 0)
        If DownloadPercent > 100 Then
            CircleProgressbar1.Value = 100
        Else
            ' The bar is assigned only when the value changes.
            If CircleProgressbar1.Value = DownloadPercent Then
            Else
                CircleProgressbar1.Value = DownloadPercent
            End If
        End If
        Dim UpdateStatus As String = My.Computer.FileSystem.ReadAllText(CheckStatus)
        If UpdateStatus = "1" Then '下載結束後才啟動
            Timer1.Stop()
            Process.Start(Dir & "\iStrategy.exe")
            Me.Close()
        End If
    End Sub
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        On Error Resume Next
        '引入核查碼
        Dim UpdateStatus As String = My.Computer.FileSystem.ReadAllText(CheckStatus)
        If UpdateStatus <> "G" Then
            End
        End If

        '檢查資料庫連結
        Dim CT_App_Path As String = Application.StartupPath & "\CTsystemUpPath.txt"
        ' Two downloads: the app setting gives the address of a text file, and that file's content
        ' is the executable's link.
        Dim LastAppServiceUrl As String = System.Configuration.ConfigurationManager.AppSettings("get_last_app")
        Dim wcApp = New WebClient()
        wcApp.DownloadFile(LastAppServiceUrl, CT_App_Path)
        Dim CT_App As String = My.Computer.FileSystem.ReadAllText(CT_App_Path)

        '取得連結後將資料下載
        Dim Download_to_file = Dir & "\iStrategy.exe"
        Dim wc = New WebClient()
        wc.DownloadFile(CT_App, Download_to_file)

        '如果有備份欄位的話將其刪除（下載失敗時保留）
        If Err.Number = 0 AndAlso My.Computer.FileSystem.FileExists(Dir & "\CTBackup\iStrategy.exe") Then
            Kill(Dir & "\CTBackup\iStrategy.exe")
        End If
        ' Resume Next still reaches this line after a failure, so the timer then starts whatever
        ' file is present.
        My.Computer.FileSystem.WriteAllText(Dir & "\UpdateControl.txt", "1", False)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Writes "1" again when the worker finishes, however DoWork ended.
        My.Computer.FileSystem.WriteAllText(Dir & "\UpdateControl.txt", "1", False)
    End Sub

    ''' <summary>
    ''' Same completion check as the end of Timer1_Tick.
    ''' </summary>
    Sub CheckUpdating()
        Dim UpdateStatus As String = My.Computer.FileSystem.ReadAllText(CheckStatus)
        If UpdateStatus = "1" Then
            Timer1.Stop()
            Process.Start(Dir & "\iStrategy.exe")
            Me.Close()
        End If
    End Sub

    Private Sub BunifuImageButton_Logo_ZoomedIn(sender As Object, e As EventArgs) Handles BunifuImageButton_Logo.ZoomedIn
        ' Each zoom event turns the logo toward 360 or back to 0, depending on its current
        ' rotation.
        If BunifuImageButton_Logo.Rotation = 0 Then
            BunifuImageButton_Logo.Rotate(360, True, 500)
        Else
            BunifuImageButton_Logo.Rotate(0, True, 500)
        End If
    End Sub

    Private Sub BunifuImageButton_Logo_ZoomedOut(sender As Object, e As EventArgs) Handles BunifuImageButton_Logo.ZoomedOut
        ' Mirrors the ZoomedIn handler, so zooming out also turns the logo.
        If BunifuImageButton_Logo.Rotation = 0 Then
            BunifuImageButton_Logo.Rotate(360, True, 500)
        Else
            BunifuImageButton_Logo.Rotate(0, True, 500)
        End If
    End Sub
End Class
