''' <summary>
''' The About box of the main window; frmReg's About shows the same box as dlgRegAbout.
''' </summary>
Public Class dlgAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button

    Public Sub New()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.lblProduct.Location = New System.Drawing.Point(12, 12)
        Me.lblProduct.Size = New System.Drawing.Size(300, 60)
        Me.lblProduct.Text = My.Application.Info.ProductName & vbCrLf & "Version " & My.Application.Info.Version.ToString() & vbCrLf & My.Application.Info.Copyright
        ' A button with a DialogResult closes a modal dialog by itself and hands OK back to
        ' ShowDialog, so no click handler is needed; AcceptButton lets Enter do the same.
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(237, 80)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "OK"
        Me.AcceptButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(324, 115)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblProduct, Me.OK_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About " & My.Application.Info.ProductName
    End Sub
End Class

''' <summary>
''' Adds no members, so any change to dlgAbout's constructor shows in this box too.
''' </summary>
Public Class dlgRegAbout
    Inherits dlgAbout
End Class
