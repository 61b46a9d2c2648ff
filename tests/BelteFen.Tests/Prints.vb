''' <summary>
''' The prints the stand-ins for Crystal Reports and Excel write as text files to the print folder.
''' </summary>
Public Module Prints

    ''' <summary>
    ''' Runs action and returns the text of each file it added to the print folder, by file name;
    ''' the files are deleted.
    ''' </summary>
    Public Function Run(ByVal action As Action) As Dictionary(Of String, String)
        Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "print")
        Directory.CreateDirectory(folder)
        Dim before As New HashSet(Of String)(Directory.GetFiles(folder))
        Dim texts As New Dictionary(Of String, String)
        Try
            action()
        Finally
            For Each made As String In Directory.GetFiles(folder).Where(Function(p) Not before.Contains(p))
                texts.Add(Path.GetFileName(made), File.ReadAllText(made))
                File.Delete(made)
            Next
        End Try
        Return texts
    End Function

End Module
