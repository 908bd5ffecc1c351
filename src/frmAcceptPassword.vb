Option Explicit On

''' <summary>
''' Asks for the settings password before the settings dialog loads. A wrong password is refused
''' and the box stays open; only Cancel stops the settings dialog.
''' </summary>
Public Class frmAcceptPassword
    Inherits System.Windows.Forms.Form

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If DESEncryptString(txtPassword.Text).Equals(Settings.SettingsPassword) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            MsgBox("Password is invalid!", MsgBoxStyle.Exclamation, "Settings Password")
            txtPassword.Text = ""
            txtPassword.Focus()
        End If
    End Sub
End Class
