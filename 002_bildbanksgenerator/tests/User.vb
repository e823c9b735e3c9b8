Imports System.Reflection

''' <summary>
''' What a user does to the programs' windows in the tests: answering their dialogs, pressing keys
''' and moving the rulers, through the controls' own events.
''' </summary>
Friend Module User

    ''' <summary>
    ''' Runs action and answers each modal dialog that it opens: a file dialog gets fileName and its
    ''' accept button, any other dialog the given result. Returns the dialogs' titles.
    ''' </summary>
    Friend Function Answering(ByVal result As DialogResult, ByVal action As Action, Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim answered As New List(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray
                    If dialog.Modal AndAlso Not answered.Contains(dialog) Then
                        answered.Add(dialog)
                        Dim nameBox = dialog.Controls.OfType(Of ComboBox).FirstOrDefault(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown)
                        If nameBox Is Nothing Then
                            dialog.DialogResult = result
                        Else
                            nameBox.Text = fileName
                            CType(dialog.AcceptButton, Button).PerformClick()
                        End If
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return answered.Select(Function(dialog) dialog.Text).ToList
    End Function

    ''' <summary>
    ''' Raises a control's event as the control itself does, for example OnKeyDown or OnScroll.
    ''' </summary>
    Friend Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType.GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Friend Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath, "bbgtest-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(path)
        Return path
    End Function
End Module
