' Answers the modal dialogs that a job opens (message boxes, file dialogs, the InputBox): while one is up, a timer
' types the next answer into its editable ComboBox or TextBox and clicks its AcceptButton, or its cancel button
' where the answer is Nothing. Titles lists the dialogs answered, in order.
Friend Class DialogAnswerer
    Implements IDisposable

    Public ReadOnly Titles As New List(Of String)
    Private ReadOnly Owner As Form
    Private ReadOnly Answers As Queue(Of String)
    Private WithEvents Clock As New Timer With {.Interval = 100}

    Public Sub New(ByVal owner As Form, ByVal ParamArray answers() As String)
        Me.Owner = owner
        Me.Answers = New Queue(Of String)(answers)
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each dialog As Form In New ArrayList(Application.OpenForms)
            If dialog IsNot Owner AndAlso dialog.Modal AndAlso dialog.Visible AndAlso Answers.Count > 0 Then
                Dim answer = Answers.Dequeue()
                Titles.Add(dialog.Text)
                If answer Is Nothing Then
                    dialog.CancelButton.PerformClick()
                Else
                    Dim box = EditableBox(dialog)
                    If box IsNot Nothing Then box.Text = answer
                    dialog.AcceptButton.PerformClick()
                End If
                Return
            End If
        Next
    End Sub

    Private Shared Function EditableBox(ByVal parent As Control) As Control
        For Each child As Control In parent.Controls
            If TypeOf child Is ComboBox Then
                If CType(child, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then Return child
            ElseIf TypeOf child Is TextBox AndAlso Not CType(child, TextBox).ReadOnly Then
                Return child
            Else
                Dim inner = EditableBox(child)
                If inner IsNot Nothing Then Return inner
            End If
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
