''' <summary>
''' Asks for the backup's folder and file name when a custom backup name is wanted. Panel1 and
''' Panel2 mark an empty TextBox1 or TextBox2.
''' </summary>
Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Both names are needed, so an empty box is marked and the dialog stays open.
        Me.Panel1.Visible = (Me.TextBox1.Text = "")
        Me.Panel2.Visible = (Me.TextBox2.Text = "")
        If Me.Panel1.Visible OrElse Me.Panel2.Visible Then
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
