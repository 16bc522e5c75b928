' About dialog whose link label opens a web page in a browser and whose OK button closes the form.
Partial Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public InstallDir As Object = ""
    Private Sub lnkPrinoNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPrinoNo.LinkClicked
        ' Builds the browser path from the ProgramFiles environment variable, passes the address
        ' as its argument, and opens it maximized with focus.
        Shell(Environ("ProgramFiles") & "\Internet Explorer\iexplore.exe http://www.vendor.example", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
