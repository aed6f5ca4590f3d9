''' <summary>
''' Answers an open or save file dialog as a user would: types the path into its file name box
''' and presses its Open or Save button. Pass it to UI.Run's onForm.
''' </summary>
Public Module FileDialogs
    Public Sub Pick(dialog As Form, path As String)
        Dim fileName = AllControls(dialog).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
        fileName.Text = path
        CType(dialog.AcceptButton, Button).PerformClick()
    End Sub

    Private Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function
End Module
