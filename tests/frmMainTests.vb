' Each job runs through frmMain as the program joins it: its menu items, with the dialogs answered.
' The install folder lies under a temporary SYSTEMDRIVE and holds an empty key.ini, so every window is unregistered.
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Nag is the title of the reminder that each unregistered menu job below shows first, so those
    ''' jobs are given a first answer of "" that clicks its AcceptButton.
    ''' </summary>
    Private Const Nag = "Remember..."
    ''' <summary>
    ''' Drive is a new random folder under the temp path for each test instance, and Dispose deletes
    ''' it with everything beneath it.
    ''' </summary>
    Private ReadOnly Drive As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly KeyFile As String
    Private ReadOnly Main As frmMain

    ''' <summary>
    ''' Started runs last, after key.ini exists and SYSTEMDRIVE points at Drive, so the form is
    ''' built and shown with both already in place.
    ''' </summary>
    Public Sub New()
        Dim installDir = Path.Combine(Drive, "Program Files", "PrinoNo Innovations", "Secret Agent XP")
        Directory.CreateDirectory(installDir)
        KeyFile = Path.Combine(installDir, "key.ini")
        File.WriteAllText(KeyFile, "")
        ' This sets the process environment, so it also holds for any form started later in the
        ' same test, such as the restarted one in the register test.
        Environment.SetEnvironmentVariable("SYSTEMDRIVE", Drive)
        Main = Started()
    End Sub

    Private Shared Function Started() As frmMain
        Dim form As New frmMain()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' The answerer is started before the click because PerformClick does not return while a modal
    ''' dialog is up, and only the answerer's timer closes it. Titles then lists the dialogs in
    ''' order: itmOpen with "", name gives {Nag, "Open Text File"}.
    ''' </summary>
    Private Function Answered(ByVal job As MenuItem, ByVal ParamArray answers() As String) As List(Of String)
        Using answerer As New DialogAnswerer(Main, answers)
            job.PerformClick()
            Return answerer.Titles
        End Using
    End Function

    ''' <summary>
    ''' Directory.Delete with True removes Drive together with key.ini and every file the tests
    ''' wrote there.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        Directory.Delete(Drive, True)
    End Sub

    <Fact>
    Public Sub StartLeavesUntitledAndUnregistered()
        Assert.True(Main.Visible)
        Assert.Equal("-- Untitled --", Main.sBarMain.Text)
        Assert.True(Main.itmRegister.Visible)
    End Sub

    <Fact>
    Public Sub NewClearsTheText()
        Main.txtMain.Text = "draft"
        Main.sBarMain.Text = "draft.txt"
        Assert.Equal({Nag}, Answered(Main.itmNew, ""))
        Assert.Equal("", Main.txtMain.Text)
        Assert.Equal("-- Untitled --", Main.sBarMain.Text)
    End Sub

    <Fact>
    Public Sub OpenReadsEveryLine()
        Dim name = Path.Combine(Drive, "notes.txt")
        File.WriteAllText(name, "one" & vbCrLf & "two" & vbCrLf & "three" & vbCrLf)
        Assert.Equal({Nag, "Open Text File"}, Answered(Main.itmOpen, "", name))
        ' The file's trailing line break does not reach the text box, so the expected text ends at
        ' "three".
        Assert.Equal("one" & vbCrLf & "two" & vbCrLf & "three", Main.txtMain.Text)
        Assert.Equal(name, Main.sBarMain.Text)
    End Sub

    <Fact>
    Public Sub OpenCancelledLeavesTextAndStatus()
        Main.txtMain.Text = "kept"
        Assert.Equal({Nag, "Open Text File"}, Answered(Main.itmOpen, "", Nothing))
        Assert.Equal("kept", Main.txtMain.Text)
        Assert.Equal("-- Untitled --", Main.sBarMain.Text)
    End Sub

    <Fact>
    Public Sub OpenOfALockedFileSaysSoAndKeepsTheText()
        Dim name = Path.Combine(Drive, "locked.txt")
        File.WriteAllText(name, "locked")
        Main.txtMain.Text = "kept"
        ' FileShare.None keeps the file locked for the whole Using block, so the open fails and a
        ' third dialog, "Open Failed", is answered with "".
        Using lock As New FileStream(name, FileMode.Open, FileAccess.Read, FileShare.None)
            Assert.Equal({Nag, "Open Text File", "Open Failed"}, Answered(Main.itmOpen, "", name, ""))
        End Using
        Assert.Equal("kept", Main.txtMain.Text)
        Assert.Equal("-- Untitled --", Main.sBarMain.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheText()
        Dim name = Path.Combine(Drive, "saved.txt")
        Main.txtMain.Text = "first" & vbCrLf & "second"
        Assert.Equal({Nag, "Open Text File"}, Answered(Main.itmSave, "", name))
        Assert.Equal("first" & vbCrLf & "second", File.ReadAllText(name))
        Assert.Equal(name, Main.sBarMain.Text)
        ' Save again, cancelled: the file keeps what was saved
        Main.txtMain.Text = "changed"
        ' The answer Nothing makes the answerer click the dialog's CancelButton, so nothing is
        ' written.
        Assert.Equal({Nag, "Open Text File"}, Answered(Main.itmSave, "", Nothing))
        Assert.Equal("first" & vbCrLf & "second", File.ReadAllText(name))
    End Sub

    <Fact>
    Public Sub SaveToAReadOnlyFolderSaysSo()
        ' The save cannot write to this path, so a "Save Failed" dialog follows and the status
        ' text stays untitled.
        Assert.Equal({Nag, "Open Text File", "Save Failed"}, Answered(Main.itmSave, "", "/proc/saved.txt", ""))
        Assert.Equal("-- Untitled --", Main.sBarMain.Text)
    End Sub

    <Fact>
    Public Sub EncryptTwiceRestoresTheText()
        Dim plain = "Secret text" & vbCrLf & "Zz~ é"
        Main.txtMain.Text = plain
        Assert.Equal({Nag}, Answered(Main.mnuEncryption, ""))
        Assert.NotEqual(plain, Main.txtMain.Text)
        ' A second pass must give back the plain text, so SimpleCrypt undoes itself on these
        ' characters.
        Answered(Main.mnuEncryption, "")
        Assert.Equal(plain, Main.txtMain.Text)
        ' the euro sign, Asc 128, encrypts to Chr(0), which a text box cuts off: this part skips the box
        Assert.Equal("a€b", Main.SimpleCrypt(Main.SimpleCrypt("a€b")))
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Assert.Equal({Nag}, Answered(Main.itmExit, ""))
        Assert.True(Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub RegisterWritesTheCodeButAMadeUpOneDoesNotRegister()
        ' The code is entered in the first dialog and "Thank You!" is then closed. Although
        ' key.ini now holds the code, a newly started frmMain still reports IsRegistered as false.
        Assert.Equal({"Registration Code", "Thank You!"}, Answered(Main.itmRegister, "TEST-00000", ""))
        Assert.Equal("TEST-00000", File.ReadAllText(KeyFile).TrimEnd())
        Using restarted = Started()
            Assert.False(restarted.IsRegistered)
            Assert.True(restarted.itmRegister.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterWithAnEmptyEntryWritesNothing()
        ' With an empty entry, only the code dialog appears and key.ini stays empty.
        Assert.Equal({"Registration Code"}, Answered(Main.itmRegister, ""))
        Assert.Equal("", File.ReadAllText(KeyFile))
    End Sub

    <Fact>
    Public Sub AboutShowsTheBoxAndOKClosesIt()
        ' No answerer is used here: after the click the test finds the single open frmAbout and
        ' presses its OK button itself.
        Main.itmAbout.PerformClick()
        Dim about = Application.OpenForms.OfType(Of frmAbout)().Single()
        Assert.Equal("Secret Agent XP", about.lblTitle.Text)
        Assert.Contains("All Rights Reserved.", about.lblCopyright.Text)
        about.btnOK.PerformClick()
        Assert.True(about.IsDisposed)
    End Sub

    <Fact>
    Public Sub SupportHandsItsAddressToTheBrowser()
        ' stubs lies four folders above the test binaries. With ProgramFiles pointing there, the
        ' program starts the stub browser, whose log holds the address it was given.
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Dim log = Path.Combine(stubs, "Internet Explorer", "iexplore.log")
        ' The old log is deleted first so that a log from an earlier run cannot satisfy the check.
        File.Delete(log)
        Environment.SetEnvironmentVariable("ProgramFiles", stubs)
        Main.itmSupport.PerformClick()
        ' The test polls up to 100 times at 100 ms, about ten seconds, because the log can appear
        ' after the click has returned.
        For wait = 1 To 100
            If File.Exists(log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("http://www.belmemex.net/secretagentxp", File.ReadAllText(log).TrimEnd())
    End Sub
End Class
