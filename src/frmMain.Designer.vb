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
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents lblSave As System.Windows.Forms.Label

End Class
