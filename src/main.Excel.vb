' Builds a formatted Excel report of the signal-timing and level-of-service results when the
' export toolbar button is clicked, and only while calculated is nonzero. The handler starts a new
' Excel instance and workbook and sets widths for columns A to K. It writes a title block and the
' file name, then fills a vehicle table and a pedestrian table from the rows of
' DataSet1.Tables(3), sorting rows by the text in column 1 of each row. A running counter i gives
' the current sheet row as 7 + i and carries it from block to block, so the totals, the legend and
' the closing bar sit directly below however many data rows were written. Excel is made visible
' only after the whole sheet is built.
Imports System.Data
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class main
    Inherits System.Windows.Forms.Form

  
    ''' <summary>
    ''' Every write selects a cell or range first and then goes through ActiveCell or Selection, so
    ''' the order of the Select calls decides which cells each later formatting line affects; moving
    ''' or dropping a Select changes what gets formatted.
    ''' </summary>
    Private Sub ToolStripButton_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_export.Click
        ' When calculated is zero the click does nothing at all: no Excel instance is started and
        ' no message is shown.
        If calculated <> 0 Then
            'ПОЯВЛЯЕТСЯ OFFICE Excel
            Dim app As Excel.Application
            ' A newly created Excel application is not visible, so the user sees nothing until
            ' Visible is set at the end of this block.
            app = New Excel.Application
            app.Workbooks.Add() 'новый документ Excel
            ' Widths are in Excel character units: A and B are wide for the approach and group
            ' text, and C to K are narrow for short numbers and level codes.
            app.Columns("A:A").Select()
            app.Selection.ColumnWidth = 20.14
            app.Columns("B:B").Select()
            app.Selection.ColumnWidth = 20.14
            app.Columns("C:C").Select()
            app.Selection.ColumnWidth = 3.29
            app.Columns("D:D").Select()
            app.Selection.ColumnWidth = 3.29
            app.Columns("E:E").Select()
            app.Selection.ColumnWidth = 3.29
            app.Columns("F:F").Select()
            app.Selection.ColumnWidth = 4.29
            app.Columns("G:G").Select()
            app.Selection.ColumnWidth = 4.29
            app.Columns("H:H").Select()
            app.Selection.ColumnWidth = 5.29
            app.Columns("I:I").Select()
            app.Selection.ColumnWidth = 4.14
            app.Columns("J:J").Select()
            app.Selection.ColumnWidth = 4.29
            app.Columns("K:K").Select()
            app.Selection.ColumnWidth = 5.29


            app.Range("A1").Select()
            app.ActiveCell.FormulaR1C1 = "Режим светофорной сигнализации и оценка уровня обслуживания движения"
            ' Font styles are set by their Russian style names, like all the sheet's text; the
            ' same name is used for every bold cell below.
            app.ActiveCell.Font.FontStyle = "полужирный"
            app.ActiveCell.Font.Size = 11
            app.Range("A1:K1").Merge()


            app.Selection.Font.ColorIndex = 2
            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1

            app.Range("A2").Select()
            app.ActiveCell.FormulaR1C1 = "на светофорном объекте:"
            app.ActiveCell.Font.FontStyle = "полужирный"
            app.ActiveCell.Font.Size = 11
            app.Range("A2:K2").Merge()

            ' Only the second title row gets this border, set through Selection after its merge.
            app.Selection.Borders(1).LineStyle = 1
            app.Selection.Font.ColorIndex = 2
            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1

            app.Range("A4").Select()
            ' The file name goes in on its own row and is merged across the table width, like the
            ' two title rows.
            app.ActiveCell.FormulaR1C1 = filename
            app.Range("A4:K4").Merge()

            ' The whole header band A7:K7 is coloured and aligned in one step before the
            ' individual header texts are written and bolded.
            app.Range("A7:K7").Select()

            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1
            app.Selection.Font.ColorIndex = 2
            app.Selection.HorizontalAlignment = 3

            app.Range("A6").Select()
            app.ActiveCell.FormulaR1C1 = "Транспортные потоки"

            app.Range("A7").Select()
            app.ActiveCell.FormulaR1C1 = "Подход"
            app.ActiveCell.Font.FontStyle = "полужирный"


            app.Range("B7").Select()
            app.ActiveCell.FormulaR1C1 = "Группа"
            app.ActiveCell.Font.FontStyle = "полужирный"


            app.Range("C7").Select()
            app.ActiveCell.FormulaR1C1 = "g"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("D7").Select()
            app.ActiveCell.FormulaR1C1 = "r"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("E7").Select()
            app.ActiveCell.FormulaR1C1 = "y"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("F7").Select()
            app.ActiveCell.FormulaR1C1 = "V"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("G7").Select()
            app.ActiveCell.FormulaR1C1 = "c"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("H7").Select()
            app.ActiveCell.FormulaR1C1 = "d"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("I7").Select()
            app.ActiveCell.FormulaR1C1 = "LOS"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("J7").Select()
            app.ActiveCell.FormulaR1C1 = "da"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("K7").Select()
            app.ActiveCell.FormulaR1C1 = "LOSa"
            app.ActiveCell.Font.FontStyle = "полужирный"

            ' i counts rows below the header row 7, so the first data row is 7 + 1 = 8.
            Dim i As Integer = 1
            ' Only rows whose column 1 is "авт" go into the vehicle table, and the loop stops at
            ' the first row that is not. Vehicle rows therefore have to come first in the table: a
            ' vehicle row placed after any other row is left out of this block.
            For Each row As DataRow In DataSet1.Tables(3).Rows
                If row(1) = "авт" Then
                    app.Range("A" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(2))

                    app.Range("B" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(3))

                    app.Range("C" & CStr(7 + i)).Select()
                    ' Columns C to E take source columns 6 to 8, F takes 28 and G takes 31, in the
                    ' same order as the header letters g, r, y, V, c.
                    app.ActiveCell.FormulaR1C1 = (row(6))

                    app.Range("D" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(7))

                    app.Range("E" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(8))

                    app.Range("F" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(28))

                    app.Range("G" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(31))

                    app.Range("H" & CStr(7 + i)).Select()
                    ' Math.Round with zero digits rounds half to even, so a delay of 12.5 shows as
                    ' 12 and 13.5 shows as 14; column J is rounded the same way.
                    app.ActiveCell.FormulaR1C1 = Math.Round(row(4), 0)


                    app.Range("I" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(5))


                    app.Range("J" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = Math.Round(row(37), 0)


                    app.Range("K" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(38))
                    i = i + 1
                Else
                    Exit For
                End If
            Next
            
            
            ' Worked trace with three vehicle rows: they fill rows 8 to 10 and leave i = 4. This
            ' step makes i = 5, so row 11 stays blank and the pedestrian title goes on row 12.
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Пешеходные потоки"
            i = i + 1

            ' Here the pedestrian header band is at 7 + i. In the trace above that is row 13, and
            ' the first pedestrian row becomes row 14 after the next increment.
            app.Range("A" & CStr(7 + i) & ":K" & CStr(7 + i)).Select()
            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1
            app.Selection.Font.ColorIndex = 2
            app.Selection.HorizontalAlignment = 3

            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.Value = "Подход"
            app.ActiveCell.Font.FontStyle = "полужирный"


            app.Range("C" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "g"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("D" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "r"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("E" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "y"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("F" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "V"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("G" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "gmin"
            app.ActiveCell.Font.FontStyle = "полужирный"
            ' Characters(2, 3) covers the three characters after the first, "min", so only the
            ' leading g stays bold.
            app.ActiveCell.Characters(2, 3).Font.FontStyle = "обычный"

            app.Range("H" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "d"
            app.ActiveCell.Font.FontStyle = "полужирный"

            app.Range("I" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "LOS"
            app.ActiveCell.Font.FontStyle = "полужирный"

            i = i + 1
            Dim ss() As Char = {" "}
            Dim words() As String
            ' Unlike the vehicle loop, this loop scans the whole table with no early exit and
            ' writes every row marked "пеш", wherever it appears.
            For Each row As DataRow In DataSet1.Tables(3).Rows
                If row(1) = "пеш" Then
                    app.Range("A" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(2))

                    app.Range("C" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(6))

                    app.Range("D" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(7))

                    app.Range("E" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(8))

                    app.Range("F" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(28))

                    app.Range("G" & CStr(7 + i)).Select()
                    ' For pedestrians, column G shows the third space-separated word of the group
                    ' text from source column 3, not the whole group value.
                    Dim value As String = CStr(row(3))
                    If value = "" Then
                    Else
                        ' Splitting on a single space keeps empty entries. "a b 12" gives three
                        ' words and writes "12", but "a  12" with a double space gives "a", "",
                        ' "12" and also writes "12". Text with fewer than three words leaves G
                        ' blank, and so does an empty group.
                        words = value.Split(ss)
                        If words.Length > 2 Then app.ActiveCell.FormulaR1C1 = (words(2))
                    End If


                    app.Range("H" & CStr(7 + i)).Select()
                    ' Pedestrian delay is written as stored, without the rounding applied to the
                    ' vehicle delay in column H.
                    app.ActiveCell.FormulaR1C1 = (row(4))

                    app.Range("I" & CStr(7 + i)).Select()
                    app.ActiveCell.FormulaR1C1 = (row(5))

                    i = i + 1
                End If
            Next

            ' The extra increment leaves one blank row after the last pedestrian row before the
            ' summary lines begin.
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Длина цикла регулирования С, с"
            app.Selection.Font.fontstyle = "полужирный"
            app.Range("A" & CStr(7 + i) & ":H" & CStr(7 + i)).Merge()

            'copy cycle
            app.Range("J" & CStr(7 + i)).Select()
            ' Cycle is written as is, while the overall delay below is rounded to whole seconds.
            app.ActiveCell.FormulaR1C1 = Cycle
            app.Selection.Font.fontstyle = "полужирный"
            app.Range("J" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()


            ' Merge does not change the selection, which still holds only column J. J:K is
            ' selected again so the borders and fill cover both cells of the value box.
            app.Range("J" & CStr(7 + i) & ":K" & CStr(7 + i)).Select()
            app.Selection.Borders(1).LineStyle = 3
            app.Selection.Borders(1).Weight = 3
            app.Selection.Borders(2).LineStyle = 3
            app.Selection.Borders(2).Weight = 3

            app.Selection.Borders(3).LineStyle = 3
            app.Selection.Borders(3).Weight = 3

            app.Selection.Borders(4).LineStyle = 3
            app.Selection.Borders(4).Weight = 3

            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1
            app.Selection.Font.ColorIndex = 2
            app.Selection.HorizontalAlignment = 3

            'next str
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Средняя задержка на перекрестке в целом di, с"
            app.Selection.Font.fontstyle = "полужирный"
            app.Range("A" & CStr(7 + i) & ":H" & CStr(7 + i)).Merge()

            ' copy d_all
            app.Range("J" & CStr(7 + i)).Select()
            ' The overall delay d_all is rounded half to even, the same way as the per-group
            ' delays.
            app.ActiveCell.FormulaR1C1 = Math.Round(d_all, 0)
            app.Selection.Font.fontstyle = "полужирный"
            app.Range("J" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()


            app.Range("J" & CStr(7 + i) & ":K" & CStr(7 + i)).Select()
            app.Selection.Borders(1).LineStyle = 3
            app.Selection.Borders(1).Weight = 3
            app.Selection.Borders(2).LineStyle = 3
            app.Selection.Borders(2).Weight = 3

            app.Selection.Borders(3).LineStyle = 3
            app.Selection.Borders(3).Weight = 3

            app.Selection.Borders(4).LineStyle = 3
            app.Selection.Borders(4).Weight = 3

            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1
            app.Selection.Font.ColorIndex = 2
            app.Selection.HorizontalAlignment = 3


            'next str
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Общий уровень обслуживания, LOSi"
            app.Selection.Font.fontstyle = "полужирный"
            app.Range("A" & CStr(7 + i) & ":H" & CStr(7 + i)).Merge()

            ' copy LOS_all
            app.Range("J" & CStr(7 + i)).Select()
            ' LOS_all is written unchanged; its box gets the same border and fill as the cycle and
            ' delay boxes above.
            app.ActiveCell.FormulaR1C1 = LOS_all
            app.Selection.Font.fontstyle = "полужирный"
            app.Range("J" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()


            app.Range("J" & CStr(7 + i) & ":K" & CStr(7 + i)).Select()
            app.Selection.Borders(1).LineStyle = 3
            app.Selection.Borders(1).Weight = 3
            app.Selection.Borders(2).LineStyle = 3
            app.Selection.Borders(2).Weight = 3
            app.Selection.Borders(3).LineStyle = 3
            app.Selection.Borders(3).Weight = 3

            app.Selection.Borders(4).LineStyle = 3
            app.Selection.Borders(4).Weight = 3


            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1
            app.Selection.Font.ColorIndex = 2
            app.Selection.HorizontalAlignment = 3


            ' Adding two leaves one blank row between the overall LOS line and the note heading.
            i = i + 2
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Примечание:"
            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1
            app.Selection.Font.ColorIndex = 2
            app.Selection.HorizontalAlignment = 3

            ' The font size is set in advance for the ten rows under the note heading, which are
            ' exactly the ten legend rows from g to gmin written below. Adding a legend row means
            ' widening this range, or the new row keeps the default size.
            app.Range("A" & CStr(7 + i + 1) & ":K" & CStr(7 + i + 10)).Select()
            app.Selection.Font.size = 8
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            ' Each legend row puts the symbol with a trailing dash in column A and its description
            ' in column B, merged across B:K.
            app.ActiveCell.FormulaR1C1 = "g - "
            app.Selection.HorizontalAlignment = 4


            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Момент окончания горения зеленого сигнала, с"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "r - "
            app.Selection.HorizontalAlignment = 4


            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Момент окончания горения красного сигнала, с"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "y - "
            app.Selection.HorizontalAlignment = 4


            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Длительность желтого сигнала, с"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "V - "
            app.Selection.HorizontalAlignment = 4


            app.Range("B" & CStr(7 + i)).Select()
            ' The units show that V is in reduced units per hour for vehicles and in plain units
            ' per hour for pedestrians, since the same column F holds both.
            app.ActiveCell.FormulaR1C1 = "Интенсивность движения, прив.ед/ч (ед/ч)"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "c - "
            app.Selection.HorizontalAlignment = 4

            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Пропускная способность для группы движения, прив.ед/ч"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "d - "
            app.Selection.HorizontalAlignment = 4
            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Средняя задержка для группы движения, с/прив.ед (с/ед)"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "LOS - "
            app.Selection.HorizontalAlignment = 4

            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Уровень обслуживания для группы движения"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "da - "
            app.Selection.HorizontalAlignment = 4
            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Средняя задержка на одно транспортное средство для всего подхода к перекрестку, с"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "LOSa - "
            app.Selection.HorizontalAlignment = 4

            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Уровень обслуживания для подхода к перекрестку"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()

            i = i + 1
            ' gmin is the last legend entry and fills the tenth row of the size-8 range.
            app.Range("A" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "gmin - "
            app.Selection.HorizontalAlignment = 4
            app.Range("B" & CStr(7 + i)).Select()
            app.ActiveCell.FormulaR1C1 = "Минимальная длительность зеленого сигнала для движения пешеходов"
            app.Range("B" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()
            i = i + 1
            ' The closing bar is the eleventh row below the note heading. It lies outside the
            ' size-8 range and gets only a merge and fill, with no text.
            app.Range("A" & CStr(7 + i) & ":K" & CStr(7 + i)).Merge()

            app.Range("A" & CStr(7 + i) & ":K" & CStr(7 + i)).Select()
            app.Selection.Interior.ColorIndex = 5
            app.Selection.Interior.Pattern = 1
            app.Selection.Font.ColorIndex = 2

            ' Showing Excel is the last step, so the user first sees the finished sheet. The
            ' workbook is not saved here and stays open in Excel for the user.
            app.Visible = True
        End If
    End Sub
End Class
