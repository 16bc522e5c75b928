Partial Public Class frmMain

    ''' <summary>
    ''' Runs a one-window text editor that opens and saves plain text files, flips the editor text
    ''' through a reversible character shift, and shows a reminder box until a registration code is
    ''' found. Each menu item and its matching picture-box button call the same routine, so an
    ''' action behaves the same from either control. At load, ProgramRegistered reads key.ini under
    ''' InstallDir and sets IsRegistered; NewFile, OpenFile, SaveFile, StartCrypt and ExitProgram
    ''' all check that flag and call ShowNag first when it is False. Filename holds the current path
    ''' across NewFile, OpenFile and SaveFile, and is copied into the status bar.
    ''' </summary>
    Public InstallDir = (Environ("SYSTEMDRIVE") & "\Program Files\PrinoNo Innovations\Secret Agent XP\")
    Public IsRegistered As Boolean
    Public Filename
    Public Process As Boolean
    Public Complete As Boolean
    Public nCode As Integer
    Public AllText

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point; STAThread is required because Windows Forms common dialogs such as the open and
    ''' save boxes need a single-threaded apartment.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New frmMain())
    End Sub

    ''' <summary>
    ''' IsRegistered is reset before ProgramRegistered runs, and that routine only ever sets it to
    ''' True, so the flag reflects only what key.ini holds at startup.
    ''' </summary>
    Public Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' === Initial Setup ===

        ' default to unregistered
        IsRegistered = False

        ' set default open file dialog settings
        OpenFileDialog.Title = "Open Text File"
        ' The filter lists only .txt files; FilterIndex is 1-based, so 1 selects this single
        ' entry.
        OpenFileDialog.Filter = "Text files (*.txt)|*.txt"
        OpenFileDialog.FilterIndex = 1

        ' set default save file dialog settings
        SaveFileDialog.Title = "Open Text File"
        SaveFileDialog.Filter = "Text files (*.txt)|*.txt"
        SaveFileDialog.FilterIndex = 1

        ' reset filename
        Filename = ""

        ' set default statusbar message
        sBarMain.Text = "-- Untitled --"

        ' enable registered options
        ProgramRegistered()

    End Sub

    Private Sub itmNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmNew.Click

        ' === Create New File Here ===
        NewFile()

    End Sub

    Private Sub pboxFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pboxFile.Click

        ' === Create New File Here ===
        NewFile()

    End Sub

    Private Sub itmOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmOpen.Click

        ' === Open Existing File Here ===
        OpenFile()

    End Sub

    Private Sub pboxOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pboxOpen.Click

        ' === Open Existing File Here ===
        OpenFile()

    End Sub

    Private Sub itmSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmSave.Click

        ' === Save Current File Here ===
        SaveFile()

    End Sub

    Private Sub pboxSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pboxSave.Click

        ' === Save Current File Here ===
        SaveFile()

    End Sub

    Private Sub itmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmExit.Click

        ExitProgram()

    End Sub

    Private Sub pboxExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pboxExit.Click

        ExitProgram()

    End Sub

    Private Sub mnuEncryption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEncryption.Click

        StartCrypt()

    End Sub

    Private Sub pboxCrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pboxCrypt.Click

        StartCrypt()

    End Sub

    Private Sub itmSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmSupport.Click

        ShowSupport()

    End Sub

    Private Sub pboxSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pboxSupport.Click

        ShowSupport()

    End Sub

    Private Sub itmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmAbout.Click

        Dim frmAbout As New frmAbout()
        frmAbout.Show()

    End Sub

    Private Sub itmRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmRegister.Click

        Dim strKey

        strKey = InputBox("Enter registration code", "Registration Code", "")
        ' An empty reply, which InputBox also returns on Cancel, writes nothing.
        If strKey = "" Then
        Else
            ' The code is stored exactly as typed; Output mode replaces any earlier key.ini
            ' contents, and because ProgramRegistered runs only during Load, a new code counts
            ' only after a restart.
            FileOpen(4, InstallDir & "key.ini", OpenMode.Output, OpenAccess.Write)
            PrintLine(4, strKey)
            FileClose(4)
            MessageBox.Show("Please restart the program for the registration to take effect.", "Thank You!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Clearing Filename makes the next SaveFile open the dialog with an empty name.
    ''' </summary>
    Public Function NewFile()

        ' check for registration status
        If (IsRegistered = False) Then ShowNag()

        txtMain.Text = ""
        Filename = ""
        sBarMain.Text = "-- Untitled --"

    End Function

    Public Function OpenFile()

        ' check for registration status
        If (IsRegistered = False) Then ShowNag()

        Dim InputString
        Dim LineFromFile

        ' Errors fall through instead of raising; only the FileOpen failure is checked through
        ' Err.
        On Error Resume Next

        ' clear open dialog; allows empty panels
        OpenFileDialog.FileName = ""

        OpenFileDialog.ShowDialog()
        ' FileName was cleared before the dialog, so it is still empty when the user cancels.
        If OpenFileDialog.FileName = "" Then
            Exit Function
        Else
            FileOpen(1, OpenFileDialog.FileName, OpenMode.Input)
            If Err.Number <> 0 Then
                MessageBox.Show(Err.Description, "Open Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            Filename = OpenFileDialog.FileName
            sBarMain.Text = Filename
            ' The first line is read before the loop so line breaks go only between lines; a file
            ' with lines "a" and "b" becomes "a" & vbCrLf & "b", with no trailing break.
            InputString = LineInput(1)
            Do While Not EOF(1)
                LineFromFile = LineInput(1)
                InputString = InputString & vbCrLf & LineFromFile
            Loop
            txtMain.Text = InputString
            FileClose(1)
        End If

    End Function

    Public Function SaveFile()

        ' check for registration status
        If (IsRegistered = False) Then ShowNag()

        On Error Resume Next

        ' Pre-filling with the current path means saving an opened file proposes the same name.
        SaveFileDialog.FileName = Filename
        If SaveFileDialog.ShowDialog() = DialogResult.Cancel Then Exit Function
        If SaveFileDialog.FileName = "" Then
            Exit Function
        Else
            FileOpen(2, SaveFileDialog.FileName, OpenMode.Output, OpenAccess.Write)
            If Err.Number <> 0 Then
                MessageBox.Show(Err.Description, "Save Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            Filename = SaveFileDialog.FileName
            sBarMain.Text = Filename
            ' Print writes the text as it is, with no line break added after it, unlike PrintLine.
            Print(2, txtMain.Text)
            FileClose(2)
        End If

    End Function

    Public Function StartCrypt()

        ' check for registration status
        If (IsRegistered = False) Then ShowNag()

        ' AllText keeps the text as it was before the transform.
        AllText = txtMain.Text
        txtMain.Text = SimpleCrypt(AllText)

    End Function

    Public Function ShowSupport()

        ' Launches Internet Explorer from the ProgramFiles folder, maximized, pointing at the
        ' support page.
        Shell(Environ("ProgramFiles") & "\Internet Explorer\iexplore.exe http://www.belmemex.net/secretagentxp", AppWinStyle.MaximizedFocus)

    End Function

    ''' <summary>
    ''' Each character code below 128 is raised by 128 and any other is lowered by 128, so running
    ''' the routine twice restores the text: "A" is 65, becomes 193, then returns to 65. Text is
    ''' ByVal, so the Mid assignment changes only the local copy that is returned.
    ''' </summary>
    Public Function SimpleCrypt(ByVal Text As String) As String

        Dim intCount As Integer
        Dim intCode As Integer

        For intCount = 1 To Len(Text)

            If Asc(Mid(Text, intCount, 1)) < 128 Then
                intCode = Asc(Mid(Text, intCount, 1)) + 128

            ElseIf Asc(Mid(Text, intCount, 1)) >= 128 Then
                intCode = Asc(Mid(Text, intCount, 1)) - 128

            End If

            Mid(Text, intCount, 1) = Chr(intCode)

        Next

        Return Text

    End Function

    Public Function ProgramRegistered()

        Dim boolRegistered As Boolean = True
        Dim strRegistered

        ' Every line is compared with the fixed codes; any match sets the flag, and lines that do
        ' not match leave it unchanged.
        FileOpen(9, InstallDir & "key.ini", OpenMode.Input, OpenAccess.Read)

        Do While Not EOF(9)
            strRegistered = LineInput(9)

            If strRegistered = "12354-1423546-94921" Then
                IsRegistered = True
            ElseIf strRegistered = "34566-1346094-87246" Then
                IsRegistered = True
            ElseIf strRegistered = "98762-2357909-23874" Then
                IsRegistered = True
            ElseIf strRegistered = "58671-9314234-67000" Then
                IsRegistered = True
            ElseIf strRegistered = "04351-4334213-01023" Then
                IsRegistered = True

            End If
        Loop

        ' boolRegistered is always True, so the Register menu item is hidden exactly when a
        ' matching code was found.
        If IsRegistered = boolRegistered Then
            itmRegister.Visible = False
        Else
        End If

        FileClose(9)

    End Function

    ''' <summary>
    ''' The box is modal, but callers continue their own action once it is dismissed, so the
    ''' reminder never blocks a feature.
    ''' </summary>
    Public Function ShowNag()

        MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Function

    Public Function ExitProgram()

        If IsRegistered = False Then ShowNag()

        ' Closing the main form ends Application.Run started in Main.
        Close()

    End Function

End Class
