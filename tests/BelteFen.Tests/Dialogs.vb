Imports System.Reflection

''' <summary>
''' Answers the modal windows (MsgBox, dialogs) that the code under test opens, the way a user
''' would close them, and keeps the text each one showed.
''' </summary>
Public Module Dialogs

    ''' <summary>
    ''' Runs action on this thread; every modal window it opens is closed, its text kept. A file
    ''' dialog gets fileName typed in and its Save button clicked.
    ''' </summary>
    Public Function Run(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       Dim save As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save")
                                       If f.Modal AndAlso save IsNot Nothing AndAlso fileName IsNot Nothing Then
                                           f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                           save.PerformClick()
                                       ElseIf f.Modal Then
                                           Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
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
        Return texts
    End Function

End Module
