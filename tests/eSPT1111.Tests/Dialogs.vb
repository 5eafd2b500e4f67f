Imports System.Reflection

''' <summary>
''' Runs a step of a form the way a user clicks it, closing each message box the step shows (with
''' the answer given) and returning "caption: text" of each.
''' </summary>
Public Module Dialogs
    Public Function Answer(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       seen.Add(f.Text & ": " & f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                       f.DialogResult = reply
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>Raises a form's own event handler, as its control would.</summary>
    Public Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal args As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, If(args, EventArgs.Empty)})
    End Sub
End Module
