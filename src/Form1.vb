Imports System.Data.SqlClient
Imports System.IO
Imports System.Net.Mail
Imports System.Net
Imports System.Runtime.InteropServices

Imports Dropbox.Api
Imports Dropbox.Api.Files
Imports Dropbox.Api.Sharing

Public Class Form1

    Private _client As Object
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Form2.ShowDialog()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Upload is allowed only while the agreement is ticked.
        If CheckBox1.Checked = True Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim fd As OpenFileDialog = New OpenFileDialog()
        Dim strFileName As String

        fd.Title = "Choose a Profile Photo"
        fd.InitialDirectory = "c:\"
        fd.Filter = "Picture Files(*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        fd.FilterIndex = 2
        fd.RestoreDirectory = True

        If fd.ShowDialog() = DialogResult.OK Then
            strFileName = fd.FileName

            ' Check file is present or not
            If System.IO.File.Exists(strFileName) = False Then
                MessageBox.Show("Sorry, The File You Specified Does Not Exist.")
                Return
            Else
                PictureBox1.ImageLocation = strFileName
                LocalPath.Text = strFileName
            End If
        End If
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Label1.Visible = True

        UploadFile(LocalPath.Text)

    End Sub


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Control.CheckForIllegalCrossThreadCalls = False


        Dim linesArray As String()

        Dim sWebUrl As String

        Dim sWebtxt As String

        Dim client As WebClient = New WebClient()


        sWebUrl = "https://gate.example/Gate.txt"
        If Environ("GATE_URL") <> "" Then sWebUrl = Environ("GATE_URL")


        ' An unreachable gate keeps the form locked.
        Try
            sWebtxt = client.DownloadString(sWebUrl)
        Catch ex As WebException
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "تعذر الاتصال")
            Return
        Finally
            client.Dispose()
        End Try


        ' Only CR LF separates lines, and empty entries are kept.
        linesArray = sWebtxt.Split(New String() {vbCrLf}, StringSplitOptions.None)


        Dim line As String

        For Each line In linesArray
            GateList.Items.Add(line)
        Next line

        ' The first line of the settings file gates the form: "false" keeps the controls disabled,
        ' and anything else enables browsing, copying and the agreement box.
        If GateList.Items(0) = "false" Then


            MsgTxt.Visible = True
            MsgTxt.Text = GateList.Items(1)


        Else
            Button2.Enabled = True
            Button3.Enabled = True
            CheckBox1.Enabled = True
            NewPath.Enabled = True
        End If

        ' The notice follows the second line whatever the first says, so it can appear even when
        ' the form is unlocked. An empty line compares equal to Nothing and hides it.
        If GateList.Items(1) <> Nothing Then
            MsgTxt.Text = GateList.Items(1)
            MsgTxt.Visible = True

        Else
            MsgTxt.Visible = False
        End If


        ' The settings file needs at least four lines, or this index throws.
        If GateList.Items(3) <> Nothing Then
            Form3.Show()


        Else

        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If NewPath.Text <> String.Empty Then
            Clipboard.SetText(NewPath.Text)
            MsgBox("تم نسخ الرابط الى الحافظة ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تم النسخ")
        Else
            Clipboard.Clear()
        End If

    End Sub

    Async Sub UploadFile(Filepath As String)

        Try
            ' The third line of the settings file is the access token.
            Dim client As New DropboxClient(GateList.Items(2))


            ' The file goes to the storage root under its bare file name.
            Using body As New FileStream(Filepath, FileMode.Open, FileAccess.Read)
                Dim updated As Dropbox.Api.Files.FileMetadata = Await _
                    client.Files.UploadAsync(
                    "/" & IO.Path.GetFileName(Filepath),
                    body:=body)
            End Using


            Dim Share As Task(Of Dropbox.Api.Sharing.PathLinkMetadata) = client.Sharing.CreateSharedLinkAsync("/" & IO.Path.GetFileName(LocalPath.Text))

            NewPath.Text = Replace((Await Share).Url, "www.dropbox", "dl.dropboxusercontent")

            MsgBox("تم رفع الملف " & " /" & IO.Path.GetFileName(LocalPath.Text) & "بنجاح   ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تم الرفع")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "تعذر الرفع")
        End Try

        Label1.Visible = False

    End Sub
End Class
