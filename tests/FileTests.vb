' New, save, open, and export to Excel and AutoCAD.
Public Class FileTests
    <Fact>
    Public Sub NewCopiesTheEmptyProject()
        Dim path As String = TempFile("new.светофор2")
        ' The file first holds "old", so the check below proves New overwrote it with the empty
        ' project.
        IO.File.WriteAllText(path, "old")
        Dim form As main = Start()
        form.create_leg.PerformClick()
        Choose(form.SaveFileDialog1, path)
        form.new_ToolStripMenuItem.PerformClick()
        ' The empty project is five section headers and a parameters line "60;4;", the same values
        ' as the Cycle and Lost that Start sets.
        Assert.Equal("LEGS PEDES CONFLICTS SIGNALS PARAMETERS 60;4;", String.Join(" ", IO.File.ReadAllLines(path)))
        Assert.Equal(0, form.DataSet1.Tables(0).Rows.Count)
        Assert.Equal(0L, countlegs)
        ' The title now carries the path after "Светофор 2.0 - ", the form that str_from_Me_text
        ' reads.
        Assert.Equal("Светофор 2.0 - " & path, form.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub SavedProjectOpensWithTheSameValues()
        Dim path As String = TempFile("saved.светофор2")
        Dim form As main = Example()
        Phases(form)
        Choose(form.SaveFileDialog1, path)
        form.Save_as_ToolStripMenuItem.PerformClick()
        ' Copy keeps the saved tables after the form closes, so they can be compared with the
        ' reopened project.
        Dim saved = form.DataSet1.Copy()
        form.Close()

        form = Start()
        Choose(form.OpenFileDialog1, path)
        form.Open_ToolStripButton2.PerformClick()
        ' Tables 0 to 3, under the sections LEGS, PEDES, CONFLICTS and SIGNALS, must match row for
        ' row.
        For k = 0 To 3
            Assert.Equal(saved.Tables(k).Rows.Count, form.DataSet1.Tables(k).Rows.Count)
            For i = 0 To saved.Tables(k).Rows.Count - 1
                Assert.Equal(saved.Tables(k).Rows(i).ItemArray, form.DataSet1.Tables(k).Rows(i).ItemArray)
            Next
        Next
        ' Opening sets the counters from the rows read and sets calculated to 1, although only
        ' Phases ran before the save.
        Assert.Equal(New Long() {2, 1, 1}, New Long() {countlegs, countpedes, countwithout})
        Assert.Equal(1, calculated)
        Assert.Equal("Север", form.TextBox_name_leg.Text)
        ' The second lane-width box reloads with its decimal comma.
        Assert.Equal("3,6", form.TextBox_Lane_width_2.Text)
        ' Saving again writes the same file under its name.
        Dim text As String = IO.File.ReadAllText(path)
        ' The file is deleted first, so equal text proves ToolStripButton1 wrote it again.
        IO.File.Delete(path)
        form.ToolStripButton1.PerformClick()
        Assert.Equal(text, IO.File.ReadAllText(path))
        form.Close()
    End Sub

    <Fact>
    Public Sub ProjectNamedOnTheCommandLineOpensAtStart()
        Dim path As String = TempFile("argument.светофор2")
        Dim form As main = Example()
        Choose(form.SaveFileDialog1, path)
        form.Save_as_ToolStripMenuItem.PerformClick()
        form.Close()

        ' Start hands the path to OnStartup as a command-line argument; the two notices still come
        ' first, and then the project loads.
        form = Start(path)
        Assert.Equal(New String() {"Внимание!", "Демонстрационная версия!"}, Shown.ToArray())
        Assert.Equal("Светофор 2.0 - " & path, form.Text)
        Assert.Equal(2, form.DataGridView_list_legs.Rows.Count)
        Assert.Equal("Север", form.TextBox_name_leg.Text)
        form.Close()

        ' An approach whose grade is out of the editor's range is reported as it loads.
        Dim lines() As String = IO.File.ReadAllLines(path)
        Dim fields() As String = lines(1).Split(";"c)
        fields(55) = "12"
        lines(1) = String.Join(";", fields)
        IO.File.WriteAllLines(path, lines)
        form = Start(path)
        Assert.Equal("Ошибка", Shown.Last())
        form.Close()

        ' A missing file gets the program's error message and leaves the window empty.
        form = Start(TempFile("missing.светофор2"))
        Assert.Equal("Непредвиденная ошибка!", Shown.Last())
        ' The title keeps no path because no project was opened.
        Assert.Equal("Светофор 2.0", form.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub OpenedCalculatedProjectExportsToExcel()
        Dim path As String = TempFile("calculated.светофор2")
        Dim form As main = Example()
        Phases(form)
        ' LOS runs before the save so that the reopened project has results to export.
        form.LOS_ToolStripButton.PerformClick()
        Choose(form.SaveFileDialog1, path)
        form.Save_as_ToolStripMenuItem.PerformClick()
        form = Start()
        Choose(form.OpenFileDialog1, path)
        form.Open_ToolStripMenuItem1.PerformClick()
        ' The export writes Book1.txt in the current folder, so the folder is set and any old copy
        ' removed first.
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(path)
        IO.File.Delete("Book1.txt")
        form.ToolStripButton_export.PerformClick()
        Dim lines() As String = IO.File.ReadAllLines("Book1.txt")
        Assert.Equal(path, lines(3).Trim())
        Assert.Equal(String.Join(vbTab, "Подход", "Группа", "g", "r", "y", "V", "c", "d", "LOS", "da", "LOSa"), lines(6))
        ' Юг's row shows delays rounded to whole seconds: 16.53 appears as 17.
        Assert.Equal(String.Join(vbTab, "Юг", "Налево+Прямо+Направо", "26", "60", "4", "500", "819", "17", "B", "17", "B"), lines(9))
        ' The crossing keeps two decimals, 9,63, and leaves the approach delay columns empty.
        Assert.Equal(String.Join(vbTab, "Переход 1", "", "56", "30", "4", "120", "13", "9,63", "A", "", ""), lines(13))
        Assert.Equal("Длина цикла регулирования С, с" & New String(vbTab, 9) & "60" & vbTab, lines(15))
        form.Close()
    End Sub

    <Fact>
    Public Sub ExportToExcelWaitsForTheCalculation()
        Dim form As main = Example()
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(TempFile("Book1.txt"))
        IO.File.Delete("Book1.txt")
        ' Without a LOS calculation the export button writes no file.
        form.ToolStripButton_export.PerformClick()
        Assert.False(IO.File.Exists("Book1.txt"))
        form.Close()
    End Sub

    <Fact>
    Public Sub AutoCadScriptDrawsEachSignalGroup()
        Dim path As String = TempFile("plan.scr")
        Dim form As main = Example()
        Phases(form)
        Choose(form.SaveFileDialog1, path)
        form.ToolStripButton2.PerformClick()
        Assert.Equal(0, acad)
        ' The script is read as code page 1251, in which its Cyrillic text must decode.
        Dim lines() As String = IO.File.ReadAllLines(path, Text.Encoding.GetEncoding(1251))
        ' The heading comes from str_from_Me_text on the window title, so the project file name
        ' example follows the prefix.
        Assert.Equal("_TEXT 0,0 5 0 ПЕРЕСЕЧЕНИЕ: example", lines(0))
        ' Four labels below the origin, one for each of the four signal-group rows.
        Assert.Equal(4, lines.Count(Function(line) line.StartsWith("_TEXT 0,-")))
        ' Север's left turns: red over the cycle, green from 60 wrapped to 0..26, amber 26..30.
        Assert.Equal(New String() {"_TEXT 0,-22 4 0 Север Налево", "_COLOR 1", "_LINE 119,-20 480,-20", "", "_COLOR 3", "_LINE 480,-20 480,-20", "", "_COLOR 3", "_LINE 119,-20 275.43,-20", "", "_COLOR 2", "_LINE 275.43,-20 299.5,-20", ""}, lines.Skip(1).Take(13).ToArray())
        ' The crossing is green 30..56 in one piece.
        Assert.Contains("_LINE 299.5,-65 455.93,-65", lines)
        form.Close()
    End Sub
End Class
