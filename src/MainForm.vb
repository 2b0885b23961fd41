' Part of the main form: draws a bar diagram of one cycle on Panel2 with one row per row of table
' 3, sends several buttons and menu items to newleg, newpedes and newconflict, opens the
' intens_detailed dialog for one group of columns of the current leg, and saves and loads the
' project file. State is shared through form-level fields such as countlegs, countpedes,
' countwithout, currentleg, Cycle, Lost, filename and opened, and through the tables of DataSet1.
' Saving writes the tables as semicolon-separated rows under the markers LEGS, PEDES, CONFLICTS,
' SIGNALS and PARAMETERS. opens reads them back in that same order with the same column counts, so
' the writers and the reader must change together. Loading resets counters and controls before
' reading, then makes the first leg current.
Imports System.IO
Imports System.Drawing.Drawing2D

Partial Public Class main
    Inherits System.Windows.Forms.Form

#Region " main "

#Region " Паинт "
    ''' <summary>
    ''' Each row of table 3 gets a horizontal band. A time t in 0..Cycle maps to x = t * 361 / Cycle
    ''' + 119, so 0 lands on 119 and Cycle on 480. A span that runs past the end of the cycle is
    ''' drawn as two pieces, one to the right edge and one from the left edge.
    ''' </summary>
    Private Sub Paints(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        ' step_ grows by 15 before anything is drawn, so the first band sits at y = 20, the next
        ' at 35, and so on.
        Dim step_ As Integer = 5
        Dim event_abs As Integer
        Dim event_ord As Integer
        Dim g As Graphics = e.Graphics
        Dim penzel As New Pen(Color.Green)
        Dim penred As New Pen(Color.Red)
        Dim penyellow As New Pen(Color.Yellow)
        Dim penblack As New Pen(Color.Black)
        penblack.Width = 1
        penzel.Width = 14
        penred.Width = 14
        penyellow.Width = 14
        Dim i As DataRow
        For Each i In DataSet1.Tables(3).Rows
            step_ = step_ + 15
            g.DrawLine(penred, 119, step_, 480, step_)
            ' The thin black line sits 7 pixels below the band centre, which is the bottom edge of
            ' the 14-pixel pens.
            g.DrawLine(penblack, 119, step_ + 7, 479, step_ + 7)
            ' Green runs from column 7 to column 6. When column 7 is not below column 6, the span
            ' wraps past the cycle end.
            If i(7) < i(6) Then
                ' Worked example with Cycle = 60, column 7 = 10 and column 6 = 40: 10 * 361 / 60 +
                ' 119 = 179.17, which becomes 179 when stored in the Integer, and 40 gives 359.67,
                ' which becomes 360.
                event_abs = (i(7) * 361) / Cycle + 119
                event_ord = (i(6) * 361) / Cycle + 119
                g.DrawLine(penzel, event_abs, step_, event_ord, step_)
            Else
                event_abs = (i(7) * 361) / Cycle + 119
                event_ord = (i(6) * 361) / Cycle + 119
                ' Wrapped case: one piece from the start point to the right edge and one from the
                ' left edge to the end point. Equal values draw a full-width band.
                g.DrawLine(penzel, event_abs, step_, 480, step_)
                g.DrawLine(penzel, 119, step_, event_ord, step_)
            End If
            ' Yellow starts at column 6 and lasts column 8 time units. If it ends after Cycle, the
            ' overflow is drawn from the left edge.
            If (i(6) + i(8)) <= Cycle Then
                event_abs = (i(6) * 361) / Cycle + 119
                event_ord = ((i(6) + i(8)) * 361) / Cycle + 119
                g.DrawLine(penyellow, event_abs, step_, event_ord, step_)
            Else
                event_abs = (i(6) * 361) / Cycle + 119
                ' Example with Cycle = 60, column 6 = 55 and column 8 = 10: 65 exceeds 60, so the
                ' second piece ends at 5 * 361 / 60 + 119 = 149.08, which becomes 149.
                event_ord = ((i(6) + i(8) - Cycle) * 361) / Cycle + 119
                g.DrawLine(penyellow, event_abs, step_, 480, step_)
                g.DrawLine(penyellow, 119, step_, event_ord, step_)
            End If

        Next
        ' The pens are created on every paint, so they are released here at the end of each pass.
        penzel.Dispose()
        penred.Dispose()
        penyellow.Dispose()
        penblack.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Expects at least one row of table 0 whose count column equals countlegs - 1, and shows
        ' column 1 of the first match. The bitmap path is relative, so it is resolved against the
        ' current working directory.
        Dim found_rows() As DataRow = DataSet1.Tables(0).Select("count =" & countlegs - 1)
        Me.Refresh()
        MsgBox(found_rows(0)(1))
        PictureBox_group_1.Image = Image.FromFile("group_l_r.bmp")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Looks up the table 0 row whose Column1 equals countlegs - 1, then repaints the form.
        Dim found_rows() As DataRow = DataSet1.Tables(0).Select("Column1 =" & countlegs - 1)
        Me.Refresh()
    End Sub

#End Region

#Region "новое направление, ПП или конфликт"

    Private Sub create_leg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles create_leg.Click, НовыйПодходКПерекресткуToolStripMenuItem.Click
        newleg()
    End Sub

    Private Sub Create_pedes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_pedes.Click, НовыйПодходКПерекресткуToolStripMenuItem1.Click
        newpedes()
    End Sub

    Private Sub Create_without_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_without.Click, ОпределитьКонфликтныеПотокиToolStripMenuItem.Click
        newconflict()
    End Sub

#End Region

#Region "изменение интенсивностей"

    ''' <summary>
    ''' The check box switches between entry by the text box and entry by the detail button, so
    ''' exactly one of the two is enabled. The th and r handlers below follow the same pattern.
    ''' </summary>
    Private Sub CheckBox_intens_l_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_intens_l.CheckedChanged
        If CheckBox_intens_l.Checked = True Then
            Button_intens_l.Enabled = True
            TextBox_Intens_l.Enabled = False
        Else
            Button_intens_l.Enabled = False
            TextBox_Intens_l.Enabled = True
        End If
    End Sub

    Private Sub CheckBox_intens_th_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_intens_th.CheckedChanged
        If CheckBox_intens_th.Checked = True Then
            Button_intens_th.Enabled = True
            TextBox_Intens_th.Enabled = False
        Else
            Button_intens_th.Enabled = False
            TextBox_Intens_th.Enabled = True
        End If
    End Sub

    Private Sub CheckBox_intens_r_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_intens_r.CheckedChanged
        If CheckBox_intens_r.Checked = True Then
            Button_intens_r.Enabled = True
            TextBox_Intens_r.Enabled = False
        Else
            Button_intens_r.Enabled = False
            TextBox_Intens_r.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Any error, including no row matching currentleg so that found_rows(0) fails, jumps to err001
    ''' at the end, so the dialog is then silently not shown.
    ''' </summary>
    Private Sub Button_intens_l_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_intens_l.Click
        On Error GoTo err001
        Dim found_rows() As DataRow = DataSet1.Tables(0).Select("Column1 =" & currentleg)
        ' Columns 10–18 of the current leg are copied into the shared fiz1..fiz9 before the dialog
        ' opens. The th button uses columns 21–29 and the r button columns 32–40.
        fiz1 = found_rows(0)(10)
        fiz2 = found_rows(0)(11)
        fiz3 = found_rows(0)(12)
        fiz4 = found_rows(0)(13)
        fiz5 = found_rows(0)(14)
        fiz6 = found_rows(0)(15)
        fiz7 = found_rows(0)(16)
        fiz8 = found_rows(0)(17)
        fiz9 = found_rows(0)(18)
        ' intens_detailed_button tells the dialog which group was loaded: 0 here, 1 for th and 2
        ' for r.
        intens_detailed_button = 0
        Dim ID As New intens_detailed
        ID.ShowDialog()
err001:
    End Sub

    Private Sub Button_intens_th_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_intens_th.Click
        On Error GoTo err001
        Dim found_rows() As DataRow = DataSet1.Tables(0).Select("Column1 =" & currentleg)
        fiz1 = found_rows(0)(21)
        fiz2 = found_rows(0)(22)
        fiz3 = found_rows(0)(23)
        fiz4 = found_rows(0)(24)
        fiz5 = found_rows(0)(25)
        fiz6 = found_rows(0)(26)
        fiz7 = found_rows(0)(27)
        fiz8 = found_rows(0)(28)
        fiz9 = found_rows(0)(29)
        intens_detailed_button = 1
        Dim ID As New intens_detailed
        ID.ShowDialog()
err001:
    End Sub

    Private Sub Button_intens_r_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_intens_r.Click
        On Error GoTo err001
        Dim found_rows() As DataRow = DataSet1.Tables(0).Select("Column1 =" & currentleg)
        fiz1 = found_rows(0)(32)
        fiz2 = found_rows(0)(33)
        fiz3 = found_rows(0)(34)
        fiz4 = found_rows(0)(35)
        fiz5 = found_rows(0)(36)
        fiz6 = found_rows(0)(37)
        fiz7 = found_rows(0)(38)
        fiz8 = found_rows(0)(39)
        fiz9 = found_rows(0)(40)
        intens_detailed_button = 2
        Dim ID As New intens_detailed
        ID.ShowDialog()
err001:
    End Sub

#End Region

#Region "сохранение и открытие файлов"

    Private Sub New_ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_ToolStripButton2.Click
        On Error GoTo Err1
        ' new_save is set to 1 before the save dialog opens. Save As leaves it unchanged.
        new_save = 1
        SaveFileDialog1.Filter = "(Светофор 2.0)*.светофор2|*.светофор2"
        SaveFileDialog1.ShowDialog()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    Private Sub Open_ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open_ToolStripButton2.Click
        On Error GoTo Err1
        OpenFileDialog1.Filter = "(Светофор 2.0)*.светофор2|*.светофор2"
        OpenFileDialog1.ShowDialog()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim k As Integer
        Dim p As Integer
        ''''''''''''''''''не было сохранения файла
        On Error GoTo Err1
        ' With no file yet (opened = 0) saving falls back to the save dialog. Otherwise the
        ' current filename is overwritten directly.
        If opened = 0 Then
            SaveFileDialog1.Filter = "(Светофор 2.0)*.светофор2|*.светофор2"
            SaveFileDialog1.ShowDialog()
        Else
            ' False means the file is truncated rather than appended to, and it is written as
            ' UTF-8.
            Dim writer As New System.IO.StreamWriter(filename, False, System.Text.Encoding.UTF8)
            writer.WriteLine("LEGS")
            ' Legs, pedestrian rows and conflicts are written for the first countlegs, countpedes
            ' and countwithout rows only. Signals are written for every row of table 3.
            For k = 0 To countlegs - 1
                For p = 0 To 55
                    ' Every field is followed by ";", so each line ends with a separator. opens
                    ' reads only the first N fields, so the empty item after the last one is
                    ' ignored.
                    writer.Write(DataSet1.Tables(0).Rows(k)(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("PEDES")
            For k = 0 To countpedes - 1
                For p = 0 To 7
                    writer.Write(DataSet1.Tables(1).Rows(k)(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("CONFLICTS")
            For k = 0 To countwithout - 1
                For p = 0 To 10
                    writer.Write(DataSet1.Tables(2).Rows(k)(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("SIGNALS")
            Dim i As DataRow
            ' 47 fields per signal row, matching the col = 0 To 46 loop in opens.
            For Each i In DataSet1.Tables(3).Rows
                For p = 0 To 46
                    writer.Write(i(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("PARAMETERS")
            ' The PARAMETERS line holds Cycle then Lost, in the order opens reads them.
            writer.Write(Cycle)
            writer.Write(";")
            writer.Write(Lost)
            writer.Write(";")
            writer.WriteLine()
            writer.Close()
            Me.Text = "Светофор 2.0 - " & filename
            ' After a successful write, later saves go straight to filename without asking.
            opened = 1
            Me.Refresh()
        End If
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    Private Sub Open_ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open_ToolStripMenuItem1.Click
        On Error GoTo Err1
        OpenFileDialog1.Filter = "(Светофор 2.0)*.светофор2|*.светофор2"
        OpenFileDialog1.ShowDialog()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    Private Sub Save_as_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_as_ToolStripMenuItem.Click
        On Error GoTo Err1
        SaveFileDialog1.Filter = "(Светофор 2.0)*.светофор2|*.светофор2"
        SaveFileDialog1.ShowDialog()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    ''' <summary>
    ''' Writes the same format as ToolStripButton1_Click. Both writers and opens must stay in step
    ''' on markers and column counts.
    ''' </summary>
    Private Sub Save_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_ToolStripMenuItem.Click
        Dim k As Integer
        Dim p As Integer
        ''''''''''''''''''не было сохранения файла
        On Error GoTo Err1
        If opened = 0 Then
            SaveFileDialog1.Filter = "(Светофор 2.0)*.светофор2|*.светофор2"
            SaveFileDialog1.ShowDialog()
        Else
            Dim writer As New System.IO.StreamWriter(filename, False, System.Text.Encoding.UTF8)
            writer.WriteLine("LEGS")
            For k = 0 To countlegs - 1
                For p = 0 To 55
                    writer.Write(DataSet1.Tables(0).Rows(k)(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("PEDES")
            For k = 0 To countpedes - 1
                For p = 0 To 7
                    writer.Write(DataSet1.Tables(1).Rows(k)(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("CONFLICTS")
            For k = 0 To countwithout - 1
                For p = 0 To 10
                    writer.Write(DataSet1.Tables(2).Rows(k)(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("SIGNALS")
            Dim i As DataRow
            For Each i In DataSet1.Tables(3).Rows
                For p = 0 To 46
                    writer.Write(i(p))
                    writer.Write(";")
                Next
                writer.WriteLine()
            Next
            writer.WriteLine("PARAMETERS")
            writer.Write(Cycle)
            writer.Write(";")
            writer.Write(Lost)
            writer.Write(";")
            writer.WriteLine()
            writer.Close()
            Me.Text = "Светофор 2.0 - " & filename
            opened = 1
            Me.Refresh()
        End If
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    Private Sub new_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_ToolStripMenuItem.Click
        On Error GoTo Err1
        new_save = 1
        SaveFileDialog1.Filter = "(Светофор 2.0)*.светофор2|*.светофор2"
        SaveFileDialog1.ShowDialog()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        On Error GoTo Err1
        ' Loading proceeds only when a file name was actually chosen. It is stored in the shared
        ' filename that opens reads from and the save handlers write to.
        If OpenFileDialog1.FileName > "" Then
            filename = OpenFileDialog1.FileName
            opens()
        End If
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub


    ''' <summary>
    ''' Clears all seven tables and resets counters, panels and step indicators to a fresh state,
    ''' then parses the file section by section. A read error jumps to Err1, which closes the reader
    ''' and shows a message. Tables filled before the error keep their rows.
    ''' </summary>
    Public Sub opens()
        On Error GoTo Err1
        Dim col As Integer
        Dim i As DataRow
        Dim leg_name As String
        DataGridView_list_legs.Visible = True
        DataGridView_list_pedes.Visible = False
        DataGridView_list_without.Visible = False
        For col = 0 To 6
            DataSet1.Tables(col).Rows.Clear()
        Next
        TreeView2.Nodes(0).Nodes.Clear()
        ListBox_legs.Items.Clear()

        ' The UI returns to step 1: the first step image is highlighted, and only the first status
        ' item and the legs grid are shown.
        SplitContainer1.Panel2.Enabled = False
        step_image_1_h.BackColor = Color.White
        step_image_2_h.BackColor = Color.Transparent
        step_image_3_h.BackColor = Color.Transparent
        step_image_4_h.BackColor = Color.Transparent
        StatusStrip1.Items(0).Visible = True
        StatusStrip1.Items(1).Visible = False
        StatusStrip1.Items(2).Visible = False
        StatusStrip1.Items(3).Visible = False
        Panel_without_conflict.Visible = False
        Panel_pedes.Visible = False
        Panel_timing.Visible = False
        ' calculated stays 0 unless the file contains at least one signal row.
        calculated = 0
        countlegs = 0
        currentleg = 0
        countpedes = 0
        currentpedes = 0
        countwithout = 0
        currentwithout = 0
        step_number = 1
        main_phases_amount = 0

        Dim separator() As Char = {";"c}
        Dim readedline As String
        Dim masstr() As String
        Dim newRow As DataRow
        Dim reader As New System.IO.StreamReader(filename, False)
        readedline = reader.ReadLine
        ' Each section loop stops on the next marker's line. A file that ends before that marker
        ' gives Nothing, Split then fails and control goes to Err1.
        Do While Not readedline Is Nothing 'пока есть строки в файле
            If readedline = "LEGS" Then
                readedline = reader.ReadLine
                ' Every line up to PEDES must hold at least 56 fields, or masstr(col) fails.
                Do While (readedline <> "PEDES")
                    masstr = readedline.Split(separator) '//заполняем строку
                    newRow = DataSet1.Tables(0).NewRow()
                    For col = 0 To 55
                        newRow(col) = masstr(col)
                    Next
                    DataSet1.Tables(0).Rows.Add(newRow)
                    countlegs = countlegs + 1
                    readedline = reader.ReadLine
                Loop
                ' The list box is rebuilt from column 1 of each loaded leg.
                ListBox_legs.Items.Clear()
                For Each i In DataSet1.Tables(0).Rows
                    leg_name = i(1)
                    ListBox_legs.Items.Add(leg_name)
                Next
            End If
            ' The section checks are separate Ifs, not ElseIf, so after one section stops on the
            ' next marker that marker's block runs in the same pass. The whole file is read in a
            ' single outer iteration when all markers appear in order.
            If readedline = "PEDES" Then
                readedline = reader.ReadLine
                Do While (readedline <> "CONFLICTS")
                    masstr = readedline.Split(separator) '//заполняем строку
                    newRow = DataSet1.Tables(1).NewRow()
                    For col = 0 To 7
                        newRow(col) = masstr(col)
                    Next
                    DataSet1.Tables(1).Rows.Add(newRow)
                    countpedes = countpedes + 1
                    readedline = reader.ReadLine
                Loop
            End If
            If readedline = "CONFLICTS" Then
                readedline = reader.ReadLine
                Do While (readedline <> "SIGNALS")
                    masstr = readedline.Split(separator) '//заполняем строку
                    newRow = DataSet1.Tables(2).NewRow()
                    For col = 0 To 10
                        newRow(col) = masstr(col)
                    Next
                    DataSet1.Tables(2).Rows.Add(newRow)
                    countwithout = countwithout + 1
                    readedline = reader.ReadLine
                Loop

            End If
            If readedline = "SIGNALS" Then
                readedline = reader.ReadLine
                Do While (readedline <> "PARAMETERS")
                    masstr = readedline.Split(separator) '//заполняем строку
                    newRow = DataSet1.Tables(3).NewRow()
                    For col = 0 To 46
                        newRow(col) = masstr(col)
                    Next
                    DataSet1.Tables(3).Rows.Add(newRow)
                    readedline = reader.ReadLine
                    ' Any row read into table 3 marks the project as calculated.
                    calculated = 1 'считалось
                Loop
            End If
            If readedline = "PARAMETERS" Then
                readedline = reader.ReadLine
                ' Cycle and Lost are converted from text by assignment. Lost is also shown in the
                ' toolbar combo box.
                masstr = readedline.Split(separator) '//заполняем строку
                Cycle = masstr(0)
                Lost = masstr(1)
                ToolStripComboBox_Lost_time.Text = Lost
            End If

            ' This reads past the PARAMETERS values line. The outer loop then ends at end of file.
            readedline = reader.ReadLine
        Loop

        reader.Close()
        Me.Text = "Светофор 2.0 - " & filename
        opened = 1
        Me.Refresh()

        ' choose_leg is called only when at least one leg was loaded. It loads the grid's current
        ' row, so the first approach is made current.
        If countlegs <> 0 Then
            DataGridView_list_legs.CurrentCell = DataGridView_list_legs.Rows(0).Cells(0)
            choose_leg()
        End If
        Exit Sub
Err1:
        ' reader is still Nothing if the failure came before it was created, so it is closed only
        ' when it exists.
        If reader IsNot Nothing Then reader.Close()
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

#End Region

#End Region

End Class
