<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class AppendTests
    ' The first sheet holds two rows named after the file; a second sheet must not be taken.
    Private Shared Sub WriteBook(folder As String, name As String)
        ' Builds a workbook whose first sheet holds a text, a number and a formula on row 0 and a
        ' text and a boolean on row 1, so each value type that Range.Copy handles is checked.
        Dim book As New HSSFWorkbook()
        Dim sheet = book.CreateSheet("Data")
        Dim first = sheet.CreateRow(0)
        first.CreateCell(0).SetCellValue(name & " row one of the block")
        first.CreateCell(1).SetCellValue(1.5)
        first.CreateCell(2).SetCellFormula("B1*2")
        Dim second = sheet.CreateRow(1)
        second.CreateCell(0).SetCellValue(name & " row two")
        second.CreateCell(1).SetCellValue(True)
        book.CreateSheet("Other").CreateRow(0).CreateCell(0).SetCellValue("not taken")
        ' EvaluateAll stores the formula's cached result, 1.5 * 2 = 3, in the file; Range.Copy
        ' copies that cached value, which the test later expects in the third column.
        book.GetCreationHelper().CreateFormulaEvaluator().EvaluateAll()
        Using stream = IO.File.Create(IO.Path.Combine(folder, name))
            book.Write(stream)
        End Using
    End Sub

    <Fact>
    Public Sub AppendPutsTheFirstSheetOfEachFileBlockAfterBlock()
        Dim folder As String = NewFolder()
        WriteBook(folder, "a.xls")
        WriteBook(folder, "b.xls")
        ' The expected block order is read from the directory listing instead of assuming a.xls
        ' comes before b.xls.
        Dim order = New IO.DirectoryInfo(folder).GetFiles("*.xls").Select(Function(file) file.Name).ToList()
        Using main As excelappdform = Opened()
            main.directory.Text = folder
            Assert.Equal("All Done.", BoxText(AddressOf main.append.PerformClick))
            Assert.True(main.append.Enabled)
            ' A second append on the same folder leaves its earlier out.xls out.
            Assert.Equal("All Done.", BoxText(AddressOf main.append.PerformClick))
        End Using
        ' Row 0 stays empty and block n starts at row 1 + 2n: block 0 fills rows 1 and 2, block 1
        ' fills rows 3 and 4, so the last zero-based row is 4 even after the second append.
        Dim sheet = New HSSFWorkbook(IO.File.OpenRead(IO.Path.Combine(folder, "out.xls"))).GetSheetAt(0)
        Assert.Null(sheet.GetRow(0))
        For block As Integer = 0 To 1
            Dim first = sheet.GetRow(1 + 2 * block)
            Assert.Equal(order(block) & " row one of the block", first.GetCell(0).StringCellValue)
            Assert.Equal(1.5, first.GetCell(1).NumericCellValue)
            Assert.Equal(3.0, first.GetCell(2).NumericCellValue)
            Assert.Equal(order(block) & " row two", sheet.GetRow(2 + 2 * block).GetCell(0).StringCellValue)
            Assert.True(sheet.GetRow(2 + 2 * block).GetCell(1).BooleanCellValue)
        Next
        Assert.Equal(4, sheet.LastRowNum)
        ' NPOI widths count 1/256 of a character, so 256 * 12 is twelve characters, narrower than
        ' the first column's text unless AutoFit ran.
        Assert.True(sheet.GetColumnWidth(0) > 256 * 12, "the first column is fitted to its text")
    End Sub

    <Fact>
    Public Sub AppendNeedsAFolderThatExists()
        Dim folder As String = NewFolder()
        Using main As excelappdform = Opened()
            main.directory.Text = "  "
            Assert.Equal("Please choose a directory with excel files.", BoxText(AddressOf main.append.PerformClick))
            Assert.True(main.append.Enabled)
            main.directory.Text = IO.Path.Combine(folder, "missing")
            Assert.Equal("The directory path you entered does not exist.", BoxText(AddressOf main.append.PerformClick))
            Assert.True(main.append.Enabled)
        End Using
        ' Neither failing case may create anything, not even the missing folder or an output file.
        Assert.Empty(IO.Directory.GetFileSystemEntries(folder))
    End Sub
End Class
