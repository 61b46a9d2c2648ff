Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Answers the modal windows (MsgBox, dialogs) that the code under test opens, the way a user
''' would close them, and keeps the text each one showed.
''' </summary>
Public Module Dialogs

    ''' <summary>
    ''' Runs action on this thread; every modal window it opens is closed, its text kept. A file
    ''' dialog gets fileName typed in and its Save button clicked. With fill, each other modal form
    ''' that is not a message box goes to fill once instead (posted, so that it runs in the form's own
    ''' loop, where its message boxes are still answered); an exception in fill closes that form and
    ''' is thrown again once action has returned.
    ''' </summary>
    Public Function Run(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal fileName As String = Nothing, Optional ByVal fill As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       Dim save As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save")
                                       Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If f.Modal AndAlso save IsNot Nothing AndAlso fileName IsNot Nothing Then
                                           f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                           save.PerformClick()
                                       ElseIf f.Modal AndAlso fill IsNot Nothing AndAlso field Is Nothing Then
                                           Dim d As Form = f
                                           If d.IsHandleCreated AndAlso d.Visible AndAlso seen.Add(d) Then
                                               d.BeginInvoke(New MethodInvoker(Sub()
                                                                                   Try
                                                                                       fill(d)
                                                                                   Catch ex As Exception
                                                                                       If failure Is Nothing Then failure = ex
                                                                                       d.Close()
                                                                                   End Try
                                                                               End Sub))
                                           End If
                                       ElseIf f.Modal Then
                                           texts.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
                                           f.DialogResult = answer
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        Return texts
    End Function

End Module
