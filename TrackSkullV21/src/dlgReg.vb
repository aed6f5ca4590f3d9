''' <summary>
''' The unlock dialog: the user's name and unlock code are stored encrypted where frmReg's check reads
''' them, and that check decides on the next start.
''' </summary>
Public Class dlgReg
    ''' <summary>
    ''' The key of EncryptU and DecryptU in frmReg.
    ''' </summary>
    Public skey As Encryption.Data = New Encryption.Data("T$k!U#9q")

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If String.IsNullOrEmpty(txtName.Text) Or String.IsNullOrEmpty(txtCode.Text) Then
            MessageBox.Show("Please enter your name and unlock code.", "Missing values", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey(frmReg.RegSubKeyName)
        key.SetValue("USERID", frmReg.EncryptU(txtName.Text))
        key.SetValue("LOCALPATH", frmReg.EncryptU(txtCode.Text.Replace("-", "")))
        key.SetValue("CompID", frmReg.EncryptU(frmReg.getMotherboardId()))
        key.Close()

        MessageBox.Show("Please restart the program to complete the registration.", "Registration", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' frmReg stays hidden behind this dialog, so closing it ends the program.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
        Application.Exit()
    End Sub
End Class
