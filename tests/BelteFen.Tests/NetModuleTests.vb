''' <summary>
''' Calls NetModule's helpers directly. CVersion reads the number in update.txt in the program
''' folder; when the file is gone it returns 0 after exactly one message. The text checks throw on
''' blank text or an apostrophe. The number checks throw on text and on negative integers, but reset
''' a negative decimal to 0.
''' </summary>
Public Class NetModuleTests

    <Fact>
    Public Sub CVersionReadsTheLocalUpdateFile()
        Dim file As String = Path.Combine(Application.StartupPath, "update.txt")
        IO.File.WriteAllText(file, "12")
        Try
            Assert.Equal(12, NetModule.CVersion())
        Finally
            IO.File.Delete(file)
        End Try
        Dim shown As List(Of String) = Dialogs.Run(Sub() Assert.Equal(0, NetModule.CVersion()))
        Assert.Single(shown)
    End Sub

    <Fact>
    Public Sub TextRulesRefuseEmptyAndForbiddenCharacters()
        Dim txt As New TextBox With {.Text = "  "}
        Assert.Throws(Of Exception)(Sub() NetModule.ValTextbox(txt))
        txt.Text = "ab'c"
        Assert.Throws(Of Exception)(Sub() NetModule.ValTextbox(txt))
        txt.Text = "广州"
        NetModule.ValTextbox(txt)
        txt.Text = ""
        NetModule.ValTextboxEmpty(txt)
    End Sub

    <Fact>
    Public Sub NumberRulesRefuseTextAndNegatives()
        Dim txt As New TextBox With {.Text = "-3"}
        Assert.Throws(Of Exception)(Sub() NetModule.ValTboxInt(txt))
        txt.Text = "x"
        Assert.Throws(Of Exception)(Sub() NetModule.ValTboxInt(txt))
        txt.Text = "-2.5"
        NetModule.ValTboxSng(txt)
        Assert.Equal("0", txt.Text)
        txt.Text = ""
        ' With False, an empty box is refused.
        Assert.Throws(Of Exception)(Sub() NetModule.ValTboxSng(txt, False))
    End Sub

End Class
