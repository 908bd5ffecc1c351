Option Explicit On

''' <summary>
''' Shown by the device thread for a device whose serial is not registered. A key is accepted only
''' when it is the one that ValidateRegisteredDevices accepts for the serial at the next start; it
''' is then registered and saved. Cancel leaves the device unregistered.
''' </summary>
Friend Class frmLicense
    Inherits System.Windows.Forms.Form

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSerial.Text = g_dDevice.DeviceSerial
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If DESEncryptString(txtSerial.Text).Equals(txtKey.Text.Trim()) Then
            Settings.RegisteredDevices(txtSerial.Text) = txtKey.Text.Trim()
            Settings.SaveSettings()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            MsgBox("The licence key is not valid for this device.", MsgBoxStyle.Exclamation, "Device Licence")
        End If
    End Sub
End Class
