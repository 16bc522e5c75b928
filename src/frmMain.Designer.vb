Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents itmNew As System.Windows.Forms.MenuItem
    Friend WithEvents itmOpen As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents itmSave As System.Windows.Forms.MenuItem
    Friend WithEvents itmExit As System.Windows.Forms.MenuItem
    Friend WithEvents itmSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents txtMain As System.Windows.Forms.TextBox
    Friend WithEvents sBarMain As System.Windows.Forms.StatusBar
    Friend WithEvents mnuEncryption As System.Windows.Forms.MenuItem
    Friend WithEvents pboxExit As System.Windows.Forms.PictureBox
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents itmSupport As System.Windows.Forms.MenuItem
    Friend WithEvents pboxSupport As System.Windows.Forms.PictureBox
    Friend WithEvents itmRegister As System.Windows.Forms.MenuItem
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents itmAbout As System.Windows.Forms.MenuItem
    Friend WithEvents pnlBar As System.Windows.Forms.Panel
    Friend WithEvents pboxFile As System.Windows.Forms.PictureBox
    Friend WithEvents lblSupport As System.Windows.Forms.Label
    Friend WithEvents pboxOpen As System.Windows.Forms.PictureBox
    Friend WithEvents pboxSave As System.Windows.Forms.PictureBox
    Friend WithEvents pboxCrypt As System.Windows.Forms.PictureBox
    Friend WithEvents lblEncrypt As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents lblSave As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.itmNew = New System.Windows.Forms.MenuItem
        Me.itmOpen = New System.Windows.Forms.MenuItem
        Me.itmSave = New System.Windows.Forms.MenuItem
        Me.itmSeparator = New System.Windows.Forms.MenuItem
        Me.itmExit = New System.Windows.Forms.MenuItem
        Me.mnuEncryption = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.itmSupport = New System.Windows.Forms.MenuItem
        Me.itmRegister = New System.Windows.Forms.MenuItem
        Me.itmAbout = New System.Windows.Forms.MenuItem
        Me.pnlBar = New System.Windows.Forms.Panel
        Me.pboxFile = New System.Windows.Forms.PictureBox
        Me.lblNew = New System.Windows.Forms.Label
        Me.pboxOpen = New System.Windows.Forms.PictureBox
        Me.lblOpen = New System.Windows.Forms.Label
        Me.pboxSave = New System.Windows.Forms.PictureBox
        Me.lblSave = New System.Windows.Forms.Label
        Me.pboxCrypt = New System.Windows.Forms.PictureBox
        Me.lblEncrypt = New System.Windows.Forms.Label
        Me.pboxSupport = New System.Windows.Forms.PictureBox
        Me.lblSupport = New System.Windows.Forms.Label
        Me.pboxExit = New System.Windows.Forms.PictureBox
        Me.lblExit = New System.Windows.Forms.Label
        Me.txtMain = New System.Windows.Forms.TextBox
        Me.sBarMain = New System.Windows.Forms.StatusBar
        Me.pnlBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEncryption, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmNew, Me.itmOpen, Me.itmSave, Me.itmSeparator, Me.itmExit})
        '
        'mnuHelp
        '
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmSupport, Me.itmRegister, Me.itmAbout})
        Me.mnuFile.Text = "File"
        Me.itmNew.Text = "New"
        Me.itmOpen.Text = "Open"
        Me.itmSave.Text = "Save"
        Me.itmSeparator.Text = "-"
        Me.itmExit.Text = "Exit"
        Me.mnuEncryption.Text = "Encryption"
        Me.mnuHelp.Text = "Help"
        Me.itmSupport.Text = "Support"
        Me.itmRegister.Text = "Register"
        Me.itmAbout.Text = "About"
        '
        'pnlBar
        '
        Me.pnlBar.Controls.AddRange(New System.Windows.Forms.Control() {Me.pboxFile, Me.lblNew, Me.pboxOpen, Me.lblOpen, Me.pboxSave, Me.lblSave, Me.pboxCrypt, Me.lblEncrypt, Me.pboxSupport, Me.lblSupport, Me.pboxExit, Me.lblExit})
        Me.pnlBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBar.Size = New System.Drawing.Size(416, 64)
        '
        'pboxFile
        '
        Me.pboxFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxFile.Location = New System.Drawing.Point(16, 4)
        Me.pboxFile.Size = New System.Drawing.Size(40, 40)
        '
        'lblNew
        '
        Me.lblNew.Location = New System.Drawing.Point(8, 44)
        Me.lblNew.Size = New System.Drawing.Size(56, 16)
        Me.lblNew.Text = "New"
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pboxOpen
        '
        Me.pboxOpen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxOpen.Location = New System.Drawing.Point(72, 4)
        Me.pboxOpen.Size = New System.Drawing.Size(40, 40)
        '
        'lblOpen
        '
        Me.lblOpen.Location = New System.Drawing.Point(64, 44)
        Me.lblOpen.Size = New System.Drawing.Size(56, 16)
        Me.lblOpen.Text = "Open"
        Me.lblOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pboxSave
        '
        Me.pboxSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxSave.Location = New System.Drawing.Point(128, 4)
        Me.pboxSave.Size = New System.Drawing.Size(40, 40)
        '
        'lblSave
        '
        Me.lblSave.Location = New System.Drawing.Point(120, 44)
        Me.lblSave.Size = New System.Drawing.Size(56, 16)
        Me.lblSave.Text = "Save"
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pboxCrypt
        '
        Me.pboxCrypt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxCrypt.Location = New System.Drawing.Point(184, 4)
        Me.pboxCrypt.Size = New System.Drawing.Size(40, 40)
        '
        'lblEncrypt
        '
        Me.lblEncrypt.Location = New System.Drawing.Point(176, 44)
        Me.lblEncrypt.Size = New System.Drawing.Size(56, 16)
        Me.lblEncrypt.Text = "Encrypt"
        Me.lblEncrypt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pboxSupport
        '
        Me.pboxSupport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxSupport.Location = New System.Drawing.Point(240, 4)
        Me.pboxSupport.Size = New System.Drawing.Size(40, 40)
        '
        'lblSupport
        '
        Me.lblSupport.Location = New System.Drawing.Point(232, 44)
        Me.lblSupport.Size = New System.Drawing.Size(56, 16)
        Me.lblSupport.Text = "Support"
        Me.lblSupport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pboxExit
        '
        Me.pboxExit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxExit.Location = New System.Drawing.Point(296, 4)
        Me.pboxExit.Size = New System.Drawing.Size(40, 40)
        '
        'lblExit
        '
        Me.lblExit.Location = New System.Drawing.Point(288, 44)
        Me.lblExit.Size = New System.Drawing.Size(56, 16)
        Me.lblExit.Text = "Exit"
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMain
        '
        Me.txtMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMain.Multiline = True
        Me.txtMain.ScrollBars = System.Windows.Forms.ScrollBars.Both
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 320)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtMain, Me.pnlBar, Me.sBarMain})
        Me.Menu = Me.mnuMain
        Me.Text = "Secret Agent XP"
        Me.pnlBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
