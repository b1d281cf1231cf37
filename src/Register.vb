Public Class Register

    ''' <summary>
    ''' The program has no key scheme: an empty field is asked for a key and any typed key is
    ''' refused. Nothing here sets frmMain.Registered or stores a registration.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        If Trim(txtKey.Text) = "" Then
            MsgBox("Please enter your registration key.", MsgBoxStyle.Exclamation)
        Else
            MsgBox("The registration key is not valid.", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
