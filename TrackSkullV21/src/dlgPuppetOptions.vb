''' <summary>
''' A modal options dialog that configures up to twelve puppet channels, each with a servo number,
''' minimum, default and maximum values and a reverse setting. Each channel's controls are reached
''' by a shared index across the pEnable, pServo, pMin, pDefault, pMax and pReverse arrays. Each
''' channel's checkbox switches that channel's controls on or off. The selected card in frmMain's
''' cmbCard decides whether the groupboxBS section and pValue(1) can be used. Per-field validation
''' keeps each handled text box numeric, and the OK handler then checks the values against each
''' other before returning DialogResult.OK.
''' </summary>
Public Class dlgPuppetOptions

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i As Integer, j As Integer

        ' Only checks pairs among indices 0 to 8. The inner loop starts at i + 1, so each pair is
        ' compared once. Channels that are not checked are skipped on both sides, so a disabled
        ' channel may share a servo number with an enabled one.
        For i = 0 To 7
            If pEnable(i).Checked Then
                For j = i + 1 To 8
                    If pEnable(j).Checked Then
                        If pServo(i).Value = pServo(j).Value Then
                            MessageBox.Show("All channels must have a unique servo number.", _
                                            "Duplicate Servo Number(s)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                Next
            End If
        Next

        ' Only the first six channels get the ordering check. For example, min 10, default 5 and
        ' max 20 fails the first test. Min 5, default 25 and max 20 fails the second. Equal values
        ' pass both tests.
        For i = 0 To 5
            If (pEnable(i).Checked) Then
                ' CInt relies on the Validating handler having already kept these boxes numeric
                ' and within Integer range. A decimal entry such as 2.5 passes that handler and is
                ' rounded here before the comparison.
                If (CInt(pMin(i).Text) > CInt(pDefault(i).Text)) Then
                    MessageBox.Show("All MINIMUM values must be less than or equal to the DEFAULT values.", _
                                    "Servo value error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If (CInt(pDefault(i).Text) > CInt(pMax(i).Text)) Then
                    MessageBox.Show("All MAXIMUM values must be greater than or equal to the DEFAULT values.", _
                                    "Servo value error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        Next

        ' Setting DialogResult before hiding lets the caller see OK. Any earlier Exit Sub leaves
        ' the dialog open so the user can correct the values.
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub Enable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnX.CheckedChanged, _
                                                                            chkEnY.CheckedChanged, _
                                                                            chkEnZ.CheckedChanged, _
                                                                            chkEnJS1.CheckedChanged, _
                                                                            chkEnJS2.CheckedChanged, _
                                                                            chkEnJS3.CheckedChanged, _
                                                                            chkEnJSB1.CheckedChanged, _
                                                                            chkEnPWR.CheckedChanged, _
                                                                           chkEnJSB2.CheckedChanged, _
                                                                            chkEnJSB3.CheckedChanged, _
                                                                            chkEYE.CheckedChanged, _
                                                                            chkEnBS.CheckedChanged

        Dim iCounter As Integer
        ' The checkbox at index 11 also switches pValue(0), on top of its own channel controls.
        If (sender.Name = pEnable(11).Name) Then
            pValue(0).Enabled = sender.Checked
        End If

        ' Finds the sender's index by matching control names against pEnable. The loop stops at
        ' the first match, so the same index in each parallel array is the only one changed.
        For iCounter = 0 To pEnable.Length - 1
            If sender.Name = pEnable(iCounter).Name Then
                pServo(iCounter).Enabled = sender.Checked
                pMax(iCounter).Enabled = sender.Checked
                pDefault(iCounter).Enabled = sender.Checked
                pMin(iCounter).Enabled = sender.Checked
                pReverse(iCounter).Enabled = sender.Checked
                Exit Sub
            End If
        Next
    End Sub

    Private Sub dlgPuppetOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Needs an exact match with the card text. Any other selection, including empty, disables
        ' the section.
        If (frmMain.cmbCard.Text = "DMX BoC") Then
            groupboxBS.Enabled = True
        Else
            groupboxBS.Enabled = False
        End If

        ' Matches every channel's controls to its checkbox when the form loads. Checkbox states
        ' set before loading may never have raised CheckedChanged, so this step keeps the controls
        ' in step with them.
        For i = 0 To (pEnable.Length - 1)
            pServo(i).Enabled = pEnable(i).Checked
            pMax(i).Enabled = pEnable(i).Checked
            pDefault(i).Enabled = pEnable(i).Checked
            pMin(i).Enabled = pEnable(i).Checked
            pReverse(i).Enabled = pEnable(i).Checked

        Next

        pValue(0).Enabled = pEnable(11).Checked
        ' Uses a substring test rather than an exact match, so any card whose text contains LOR
        ' enables this control.
        pValue(1).Enabled = frmMain.cmbCard.Text.Contains("LOR")
    End Sub

    Private Sub txtMinX_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMaxX.Validating, _
                                                                                                                    txtMinX.Validating, _
                                                                                                                    txtDfltX.Validating, _
                                                                                                                    txtMaxY.Validating, _
                                                                                                                    txtMinY.Validating, _
                                                                                                                    txtDfltY.Validating, _
                                                                                                                    txtMaxZ.Validating, _
                                                                                                                    txtMinZ.Validating, _
                                                                                                                    txtDfltZ.Validating, _
                                                                                                                    txtMaxJS1.Validating, _
                                                                                                                    txtMinJS1.Validating, _
                                                                                                                    txtDfltJS1.Validating, _
                                                                                                                    txtMaxJS2.Validating, _
                                                                                                                    txtMinJS2.Validating, _
                                                                                                                    txtDfltJS2.Validating, _
                                                                                                                    txtMaxJS3.Validating, _
                                                                                                                    txtMinJS3.Validating, _
                                                                                                                    txtDfltJS3.Validating, _
                                                                                                                    txtMaxJSB1.Validating, _
                                                                                                                    txtMinJSB1.Validating, _
                                                                                                                    txtMaxJSB2.Validating, _
                                                                                                                    txtMinJSB2.Validating, _
                                                                                                                    txtMaxJSB3.Validating, _
                                                                                                                    txtMinJSB3.Validating
        ' Checks run in order, and only the first failure is reported. Setting e.Cancel keeps
        ' focus in the box until the entry is fixed.
        If Not (IsNumeric(sender.text)) Then
            MessageBox.Show("Value must be numeric")
            e.Cancel = True
        ElseIf CDbl(sender.text) < 0 Then
            MessageBox.Show("Value must be non-negative.")
            e.Cancel = True
        ElseIf CDbl(sender.text) > Integer.MaxValue Then
            MessageBox.Show("Value must be at most " & Integer.MaxValue & ".")
            e.Cancel = True
        End If

    End Sub

End Class
