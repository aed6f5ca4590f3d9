Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: FirstStart>

''' <summary>
''' Each test begins as a first start: no settings.ini, and a new servo settings dialog.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class FirstStartAttribute
    Inherits Sdk.BeforeAfterTestAttribute

    Public Overrides Sub Before(methodUnderTest As MethodInfo)
        File.Delete(strINIFilePath & "settings.ini")
        TrackSkullV21.My.MyProject.Forms.dlgPuppetOptions = Nothing
    End Sub
End Class

''' <summary>
''' Runs a user's action while a timer answers the modal windows it opens: each message box is
''' recorded as "caption: text" and answered with answer; any other modal form is handed to onForm,
''' which runs inside that form's own message loop, so the message boxes it opens are answered too.
''' </summary>
Public Module UI
    Public Function Run(action As Action, Optional answer As DialogResult = DialogResult.OK, Optional onForm As Action(Of Form) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       If seen.Add(f) Then
                                           messages.Add(f.Text & ": " & f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                           f.DialogResult = answer
                                       End If
                                   ElseIf f.Modal AndAlso onForm IsNot Nothing AndAlso seen.Add(f) Then
                                       f.BeginInvoke(onForm, f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
            ' Takes the quit message that a closing Application.Exit leaves, before the next modal loop gets it.
            Application.DoEvents()
        End Try
        Return messages
    End Function
End Module
