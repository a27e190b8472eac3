Imports System.IO
Imports System.Reflection

' Each test starts Form1 as the program does, as My.Forms' default instance, on a settings file of its own.
Public Class Form1Tests

    ''' <summary>
    ''' Writes the given lines as one settings file and shows Form1's My.Forms default instance,
    ''' which is the one Form3 reads GateList from. A form made with New would leave Form3 reading a
    ''' different instance.
    ''' </summary>
    Private Function Start(ParamArray lines As String()) As PU1.Form1
        ' GetTempFileName makes a new, uniquely named empty file on each call, so no test reads
        ' another's settings.
        Dim gate As String = Path.GetTempFileName()
        File.WriteAllText(gate, String.Join(vbCrLf, lines))
        ' AbsoluteUri turns the local path into a file: URI, so the form can read the settings the
        ' same way as a remote gate.
        Environment.SetEnvironmentVariable("GATE_URL", New Uri(gate).AbsoluteUri)
        PU1.My.MyProject.Forms.Form1.Show()
        Return PU1.My.MyProject.Forms.Form1
    End Function

    ''' <summary>
    ''' Writes a 2×2 bitmap to a fixed temp name, overwriting the same file each time the same name
    ''' is asked for.
    ''' </summary>
    Private Function Picture(name As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), name)
        Using image As New Drawing.Bitmap(2, 2)
            image.Save(file)
        End Using
        Return file
    End Function

    ' Runs action while a timer hands the modal window that it opens to answer, or closes it; returns that window.
    Private Function Modal(action As Action, Optional answer As Action(Of Form) = Nothing) As Form
        Dim window As Form = Nothing
        ' The timer runs on the UI thread, so it ticks inside the message loop of the modal window
        ' that action blocks on.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Takes the most recent open form whose Modal is set, that is,
                                   ' the dialog the action just opened.
                                   window = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                                   If window Is Nothing Then Return
                                   ' Stops first, so a later tick doesn't handle the same window
                                   ' again while it closes.
                                   timer.Stop()
                                   If answer Is Nothing Then window.Close() Else answer(window)
                               End Sub
        timer.Start()
        ' Returns only once the modal window is closed. If no window ever opens, window stays
        ' Nothing.
        action()
        timer.Dispose()
        Return window
    End Function

    <TearDown>
    Public Sub CloseForms()
        ' ToList copies the collection first, because each Close removes a form from OpenForms.
        ' Closing the default Form1 lets My.Forms build a fresh one, so the next test's load runs
        ' again.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

    <TestCase("true", True)>
    <TestCase("false", False)>
    Public Sub FirstLineGatesTheControls(first As String, enabled As Boolean)
        Dim main As PU1.Form1 = Start(first, "", "", "")
        Assert.AreEqual({enabled, enabled, enabled, enabled},
                        {main.Button2.Enabled, main.Button3.Enabled, main.CheckBox1.Enabled, main.NewPath.Enabled})
    End Sub

    <Test>
    Public Sub UnreachableGateKeepsTheFormLocked()
        ' Nothing is expected to listen on port 9 of loopback, so reading the gate fails, and
        ' Start is skipped to keep this address.
        Environment.SetEnvironmentVariable("GATE_URL", "http://127.0.0.1:9/Gate.txt")
        Dim main As PU1.Form1 = PU1.My.MyProject.Forms.Form1
        Assert.AreEqual("تعذر الاتصال", Modal(AddressOf main.Show).Text)
        Assert.IsFalse(main.Button2.Enabled)
    End Sub

    ''' <summary>
    ''' Each case changes the first line and the notice together, so neither is tested apart from
    ''' the other.
    ''' </summary>
    <TestCase("true", "Notice", True)>
    <TestCase("false", "", False)>
    Public Sub SecondLineShowsTheNotice(first As String, notice As String, shown As Boolean)
        Dim main As PU1.Form1 = Start(first, notice, "", "")
        Assert.AreEqual(shown, main.MsgTxt.Visible)
        Assert.AreEqual(notice, main.MsgTxt.Text)
    End Sub

    <TestCase("Fourth line", 1)>
    <TestCase("", 0)>
    Public Sub FourthLineOpensForm3(fourth As String, windows As Integer)
        Start("true", "", "", fourth)
        Dim shown As List(Of PU1.Form3) = Application.OpenForms.OfType(Of PU1.Form3)().ToList()
        Assert.AreEqual(windows, shown.Count)
        If windows = 1 Then Assert.AreEqual(fourth, shown(0).TextBox1.Text)
    End Sub

    <Test>
    Public Sub LinkOpensTheAgreement()
        Dim link As LinkLabel = Start("true", "", "", "").LinkLabel1
        ' OnLinkClicked is protected, so it is called by reflection to raise LinkClicked for the
        ' label's first link, as a click would.
        Dim clicked As MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim agreement As PU1.Form2 = Modal(Sub() clicked.Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))}))
        StringAssert.Contains("يحق لك مشاركتها", agreement.TextBox1.Text)
    End Sub

    <Test>
    Public Sub AgreementTickEnablesUpload()
        Dim main As PU1.Form1 = Start("true", "", "", "")
        main.CheckBox1.Checked = True
        Assert.IsTrue(main.Button1.Enabled)
        main.CheckBox1.Checked = False
        Assert.IsFalse(main.Button1.Enabled)
    End Sub

    <Test>
    Public Sub BrowseShowsTheChosenPicture()
        Dim main As PU1.Form1 = Start("true", "", "", "")
        Dim photo As String = Picture("browse-test.png")
        ' Types the path into the dialog's editable combo box and presses its button captioned
        ' "Open", so this depends on that caption.
        Modal(AddressOf main.Button2.PerformClick,
              Sub(dialog)
                  dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = photo
                  dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
              End Sub)
        Assert.AreEqual(photo, main.LocalPath.Text)
        Assert.AreEqual(photo, main.PictureBox1.ImageLocation)
    End Sub

    <Test>
    Public Sub UploadShowsTheDirectLink()
        ' The third line is the access token, so the upload lands under the temp
        ' Dropbox/upload-test folder checked below.
        Dim main As PU1.Form1 = Start("true", "", "upload-test", "")
        main.LocalPath.Text = Picture("upload-test.png")
        main.CheckBox1.Checked = True
        Modal(AddressOf main.Button1.PerformClick)
        Dim stored As String = Path.Combine(Path.GetTempPath(), "Dropbox", "upload-test", "upload-test.png")
        Assert.AreEqual(File.ReadAllBytes(main.LocalPath.Text), File.ReadAllBytes(stored))
        StringAssert.IsMatch("^https://dl\.dropboxusercontent\.com/s/\w+/upload-test\.png\?dl=0$", main.NewPath.Text)
        Assert.IsFalse(main.Label1.Visible)
        main.LocalPath.Text = ""
        ' With an empty path the upload fails, and the caption of the error window it opens is
        ' checked.
        Assert.AreEqual("تعذر الرفع", Modal(AddressOf main.Button1.PerformClick).Text)
        Assert.IsFalse(main.Label1.Visible)
    End Sub

    <Test>
    Public Sub CopyPutsTheLinkOnTheClipboard()
        Dim main As PU1.Form1 = Start("true", "", "", "")
        main.NewPath.Text = "https://dl.dropboxusercontent.com/s/key/a.png?dl=0"
        Modal(AddressOf main.Button3.PerformClick)
        Assert.AreEqual(main.NewPath.Text, Clipboard.GetText())
        main.NewPath.Text = ""
        ' Pressed without Modal, because an empty link is expected to open no window and leave the
        ' clipboard without text.
        main.Button3.PerformClick()
        Assert.IsFalse(Clipboard.ContainsText())
    End Sub
End Class
