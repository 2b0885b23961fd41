' Handles the main form's events for a project held in DataSet1, where tables 0 to 3 hold the leg,
' pedestrian, conflict and signal rows written by the save code. Saving writes those tables as
' semicolon-separated text sections followed by Cycle and Lost, and starting a new project clears
' tables 0 to 6 and resets the shared counters. A timer polls the update_intens and counted_phases
' flags, which other code sets, and copies shared fields (fiz1 to fiz9, and the per-phase green,
' red and yellow values) into the current leg's row or into the signal rows. The lane-group
' controls rebuild their combo choices and load pictures from bitmaps under st, the startup path
' that main_Load sets. signals_check clamps the signal timing columns and keeps them consistent.
Partial Public Class main
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Three modes are chosen by flags set before the dialog opens: acad export, starting a new
   ''' project when new_save is 1, or writing the current project. Any error closes the file,
   ''' shows the generic message and skips the remaining steps.
   ''' </summary>
   Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk

        Dim i, j As Integer
        ' The writer starts as Nothing so the handler at label 1 closes it only if the write
        ' branch actually opened it.
        Dim file As System.IO.StreamWriter = Nothing
        ' Any runtime error below jumps to label 1, including a failed copy, a missing table or a
        ' row index past the end.
        On Error GoTo 1

        ' acad is cleared before the export runs, so the next use of this dialog falls through to
        ' one of the other modes; acad_export reads the path from acad_name.
        If acad = 1 Then
            acad = 0
            acad_name = SaveFileDialog1.FileName
            acad_export()
        ElseIf new_save = 1 Then

            If SaveFileDialog1.FileName > "" Then
                DataGridView_list_legs.Visible = True
                DataGridView_list_pedes.Visible = False
                DataGridView_list_without.Visible = False

                ' The template from the startup folder is copied over the chosen path with
                ' overwrite on, so the new project file exists on disk at once and becomes the
                ' current filename.
                System.IO.File.Copy(st & "/1.светофор2", SaveFileDialog1.FileName, True)

                filename = SaveFileDialog1.FileName

                ' Clears tables 0 to 6, so DataSet1 needs at least seven tables; otherwise
                ' Tables(i) throws and the reset stops partway with only the error message shown.
                For i = 0 To 6
                    With DataSet1.Tables(i)
                        .Rows.Clear()
                    End With
                Next
                ' Assumes TreeView2 keeps a root node at index 0, whose children are the project's
                ' elements.
                TreeView2.Nodes(0).Nodes.Clear()
                ListBox_legs.Items.Clear()

                SplitContainer1.Panel2.Enabled = False

                ' The step indicators and status items are set to the first step, matching
                ' step_number = 1 below: image 1 is highlighted and only status item 0 is visible.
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


                ' These counters must go back to zero together with the cleared tables, because
                ' the save loops below use countlegs, countpedes and countwithout as row counts
                ' and would index rows that no longer exist.
                calculated = 0
                countlegs = 0
                currentleg = 0
                countpedes = 0
                currentpedes = 0
                countwithout = 0
                currentwithout = 0
                d_all = 0
                LOS_all = ""
                TextBox_d.Text = ""
                TextBox_LOS.Text = ""

                step_number = 1
                main_phases_amount = 0
                Me.Text = "Светофор 2.0 - " & filename
            End If
            ' new_save is cleared even when no file name came back, so the next dialog opens in
            ' save mode.
            new_save = 0
        Else


            If SaveFileDialog1.FileName > "" Then
                System.IO.File.Copy(st & "/1.светофор2", SaveFileDialog1.FileName, True)

                filename = SaveFileDialog1.FileName


                ' With append False the writer truncates the file just copied, and Encoding.UTF8
                ' makes it write a byte-order mark before the LEGS header.
                file = New System.IO.StreamWriter(filename, False, System.Text.Encoding.UTF8)
                file.WriteLine("LEGS")
                ' The loop is bounded by countlegs, not Rows.Count, so countlegs must not exceed
                ' the rows in table 0. Each leg writes columns 0 to 55, each followed by ";", so a
                ' line holds 56 values and ends with a semicolon.
                For i = 0 To countlegs - 1
                    For j = 0 To 55
                        file.Write(DataSet1.Tables(0).Rows(i)(j))
                        file.Write(";")
                    Next
                    file.WriteLine()
                Next
                file.WriteLine("PEDES")
                ' Pedestrian rows write columns 0 to 7, eight values per line, counted by
                ' countpedes.
                For i = 0 To countpedes - 1
                    For j = 0 To 7
                        file.Write(DataSet1.Tables(1).Rows(i)(j))
                        file.Write(";")
                    Next
                    file.WriteLine()
                Next
                file.WriteLine("CONFLICTS")
                ' Conflict rows write columns 0 to 10, eleven values per line, counted by
                ' countwithout.
                For i = 0 To countwithout - 1
                    For j = 0 To 10
                        file.Write(DataSet1.Tables(2).Rows(i)(j))
                        file.Write(";")
                    Next
                    file.WriteLine()
                Next
                file.WriteLine("SIGNALS")


                ' Signal rows are taken from every row of table 3 rather than from a counter,
                ' writing columns 0 to 46, 47 values per line.
                For Each row As DataRow In DataSet1.Tables(3).Rows
                    For j = 0 To 46

                        file.Write(row(j))
                        file.Write(";")
                    Next
                    file.WriteLine()
                Next

                ' The last section is one line with Cycle and Lost, each followed by a semicolon;
                ' for example, Cycle 90 and Lost 4 give "90;4;".
                file.WriteLine("PARAMETERS")
                file.Write(Cycle)
                file.Write(";")
                file.Write(Lost)
                file.Write(";")
                file.WriteLine()
                ' Closing flushes the buffered text to disk; only after it succeeds is the title
                ' updated and opened set to 1.
                file.Close()

                Me.Text = "Светофор 2.0 - " & filename
                opened = 1
            End If
            ' The form is refreshed even when no file name came back.
            Me.Refresh()
        End If
        Exit Sub
1:
        ' Releases the file handle when an error struck after the writer was opened, so the
        ' project file is not left locked.
        If file IsNot Nothing Then file.Close()
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")

    End Sub

    Private Sub main_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)


        ' started changes from 0 to 1 on the first call; later calls leave it at 1.
        If started = 0 Then
            started = 1
        ElseIf countlegs <> 0 Then
        End If
    End Sub

    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' st has to be set before any handler loads a bitmap or copies the template, since all of
        ' those paths are built from it.
        st = Application.StartupPath


        MsgBox("Данная версия программы является демонстрационной.", vbExclamation, "Внимание!")
        MsgBox("Ряд важных расчетных процедур исключен из программы. Некоторые функции ограничены.", vbExclamation, "Демонстрационная версия!")

        ' GetProcessesByName also returns this process, so UBound > 0 means at least two processes
        ' share the name. For example, one running copy plus this one gives an array of length 2
        ' and UBound 1, so this copy stops at once with End.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            ' Только одна копия программы должна работать
            End
        End If

        ' A filename that is already set when the form loads is opened through opens.
        If filename <> "" Then
            Call opens()
        End If
    End Sub

    Private Sub ListBox_legs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_legs.SelectedIndexChanged
        On Error GoTo 1


        Select Case step_number
            Case 1
            Case 2
            Case 3
        End Select
        Exit Sub
1:
        MsgBox("Ошибка ввода данных!", vbCritical, "Ошибка!")

    End Sub
    ''' <summary>
    ''' Polls flags set elsewhere and applies pending results on the UI thread. Each flag is cleared
    ''' after its block finishes, and the counts' flag also on an error, so the work runs once per
    ''' request.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo 1

        ' update_intens asks for the nine fiz values to be stored in the current leg's row.
        If update_intens = 1 Then
            Dim l As Integer

            ' intens_detailed_button picks the column block: 0 writes columns 10 to 18 with the
            ' total in 8, 1 writes 21 to 29 with the total in 19, and 2 writes 32 to 40 with the
            ' total in 30. Any other value writes nothing, but the flag is still cleared.
            Select Case (intens_detailed_button)
                Case 0
                    ' The filter matches the row whose Column1 equals currentleg; if none matches,
                    ' dbr(0) throws and the handler at label 1 clears the flag and shows the
                    ' message.
                    Dim dbr() As DataRow = DataSet1.Tables(0).Select("Column1 =" & currentleg)
                    dbr(0)(10) = fiz1
                    dbr(0)(11) = fiz2
                    dbr(0)(12) = fiz3
                    dbr(0)(13) = fiz4
                    dbr(0)(14) = fiz5
                    dbr(0)(15) = fiz6
                    dbr(0)(16) = fiz7
                    dbr(0)(17) = fiz8
                    dbr(0)(18) = fiz9

                    ' The total is a weighted sum with fiz1 at weight 1, rounded by CInt to the
                    ' nearest integer with ties to even. For example, fiz1 = 100 and fiz2 = 10
                    ' with the others at zero give 110.93, which is stored as 111.
                    l = CInt(fiz1 + fiz2 * 1.093 + fiz3 * 1.179 + fiz4 * 1.367 + fiz5 * 1.48 + fiz6 * 1.839 + fiz7 * 1.647 + fiz8 * 2.362 + fiz9 * 2.231)
                    dbr(0)(8) = l
                    ' The integer is put into the text box through an implicit conversion to
                    ' string.
                    TextBox_Intens_l.Text = l

                Case 1
                    Dim dbr() As DataRow = DataSet1.Tables(0).Select("Column1 =" & currentleg)
                    dbr(0)(21) = fiz1
                    dbr(0)(22) = fiz2
                    dbr(0)(23) = fiz3
                    dbr(0)(24) = fiz4
                    dbr(0)(25) = fiz5
                    dbr(0)(26) = fiz6
                    dbr(0)(27) = fiz7
                    dbr(0)(28) = fiz8
                    dbr(0)(29) = fiz9


                    l = CInt(fiz1 + fiz2 * 1.093 + fiz3 * 1.179 + fiz4 * 1.367 + fiz5 * 1.48 + fiz6 * 1.839 + fiz7 * 1.647 + fiz8 * 2.362 + fiz9 * 2.231)
                    dbr(0)(19) = l
                    TextBox_Intens_th.Text = l
                Case 2
                    Dim dbr() As DataRow = DataSet1.Tables(0).Select("Column1 =" & currentleg)
                    dbr(0)(32) = fiz1
                    dbr(0)(33) = fiz2
                    dbr(0)(34) = fiz3
                    dbr(0)(35) = fiz4
                    dbr(0)(36) = fiz5
                    dbr(0)(37) = fiz6
                    dbr(0)(38) = fiz7
                    dbr(0)(39) = fiz8
                    dbr(0)(40) = fiz9

                    l = CInt(fiz1 + fiz2 * 1.093 + fiz3 * 1.179 + fiz4 * 1.367 + fiz5 * 1.48 + fiz6 * 1.839 + fiz7 * 1.647 + fiz8 * 2.362 + fiz9 * 2.231)
                    dbr(0)(30) = l
                    TextBox_Intens_r.Text = l
            End Select

            Me.Refresh()
            update_intens = 0
        End If

        ' For each signal row, column 15 picks a phase from 1 to 8, and that phase's green, red
        ' and yellow values are copied into both columns 6 to 8 and 9 to 11. The value 999 sets
        ' green and red to Cycle with no yellow, and any other value leaves the row unchanged.
        If counted_phases = 1 Then
            With DataSet1.Tables(3)
                For Each row As DataRow In .Rows
                    Select Case row.Item(15)
                        Case 1
                            row.Item(6) = g1
                            row.Item(7) = r1
                            row.Item(8) = y1
                            row.Item(9) = g1
                            row.Item(10) = r1
                            row.Item(11) = y1

                        Case 2
                            row.Item(6) = g2
                            row.Item(7) = r2
                            row.Item(8) = y2
                            row.Item(9) = g2
                            row.Item(10) = r2
                            row.Item(11) = y2

                        Case 3
                            row.Item(6) = g3
                            row.Item(7) = r3
                            row.Item(8) = y3
                            row.Item(9) = g3
                            row.Item(10) = r3
                            row.Item(11) = y3

                        Case 4
                            row.Item(6) = g4
                            row.Item(7) = r4
                            row.Item(8) = y4
                            row.Item(9) = g4
                            row.Item(10) = r4
                            row.Item(11) = y4

                        Case 5
                            row.Item(6) = g5
                            row.Item(7) = r5
                            row.Item(8) = y5
                            row.Item(9) = g5
                            row.Item(10) = r5
                            row.Item(11) = y5

                        Case 6
                            row.Item(6) = g6
                            row.Item(7) = r6
                            row.Item(8) = y6
                            row.Item(9) = g6
                            row.Item(10) = r6
                            row.Item(11) = y6

                        Case 7
                            row.Item(6) = g7
                            row.Item(7) = r7
                            row.Item(8) = y7
                            row.Item(9) = g7
                            row.Item(10) = r7
                            row.Item(11) = y7

                        Case 8
                            row.Item(6) = g8
                            row.Item(7) = r8
                            row.Item(8) = y8
                            row.Item(9) = g8
                            row.Item(10) = r8
                            row.Item(11) = y8

                        Case 999
                            row.Item(6) = Cycle
                            row.Item(7) = Cycle
                            row.Item(8) = 0
                            row.Item(9) = Cycle
                            row.Item(10) = Cycle
                            row.Item(11) = 0


                    End Select
                Next
            End With
            ' Panel2 is repainted once, after every signal row has been updated.
            Panel2.Refresh()
            ' The handler at label 1 does not reset counted_phases, so if this block throws, it
            ' runs again on the next tick.
            counted_phases = 0
        End If


        Exit Sub
1:
        ' The request is dropped, so the message is shown once and not on every tick.
        update_intens = 0
        MsgBox("Ошибка ввода данных!", vbCritical, "Ошибка")

    End Sub

    Private Sub NumericUpDown_group_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_group.ValueChanged

        ' Value is a Decimal compared with 1, 2 and 3; any other value leaves the lane-group
        ' controls unchanged.
        Select Case NumericUpDown_group.Value

            Case 1

                ' With one group, nothing is reset unless a current leg is selected.
                If currentleg <> 0 Then

                    ' The Double 3.6 becomes text with the current culture's decimal separator.
                    TextBox_Lane_width_2.Text = 3.6
                    PictureBox_group_2.Image = Nothing
                    TextBox_Pbulic_2.Text = 0
                    TextBox_Parking_2.Text = 0
                    GroupBox_group_2.Enabled = False

                    TextBox_Lane_width_3.Text = 3.6
                    PictureBox_group_3.Image = Nothing
                    TextBox_Pbulic_3.Text = 0
                    TextBox_Parking_3.Text = 0
                    GroupBox_group_3.Enabled = False

                    ComboBox_group_1.Text = "Налево+Прямо+Направо"
                    ' Image.FromFile throws if the bitmap is missing from st, and this handler has
                    ' no On Error, so the exception leaves the event unhandled here.
                    PictureBox_group_1.Image = Image.FromFile(st & "/group_l_th_r.bmp")

                    ' In the one-group layout, group 1 lists all seven movement combinations.
                    ComboBox_group_1.Items.Clear()
                    ComboBox_group_1.Items.Add("Налево")
                    ComboBox_group_1.Items.Add("Прямо")
                    ComboBox_group_1.Items.Add("Направо")
                    ComboBox_group_1.Items.Add("Налево+Прямо")
                    ComboBox_group_1.Items.Add("Прямо+Направо")
                    ComboBox_group_1.Items.Add("Налево+Прямо+Направо")
                    ComboBox_group_1.Items.Add("Налево+Направо")

                    End If
            Case 2
                TextBox_Lane_width_3.Text = 3.6
                PictureBox_group_3.Image = Nothing
                TextBox_Pbulic_3.Text = 0
                TextBox_Parking_3.Text = 0
                GroupBox_group_3.Enabled = False

                GroupBox_group_2.Enabled = True
                ComboBox_group_1.Text = "Налево"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_l.bmp")
                ComboBox_group_2.Text = "Прямо+Направо"
                PictureBox_group_2.Image = Image.FromFile(st & "/group_th_r.bmp")
                TextBox_Pbulic_2.Text = 0
                TextBox_Parking_2.Text = 0

                ' In the two-group layout, group 1 offers left and through choices and group 2
                ' offers through and right choices.
                ComboBox_group_1.Items.Clear()
                ComboBox_group_1.Items.Add("Налево")
                ComboBox_group_1.Items.Add("Прямо")
                ComboBox_group_1.Items.Add("Налево+Прямо")

                ComboBox_group_2.Items.Clear()
                ComboBox_group_2.Items.Add("Прямо")
                ComboBox_group_2.Items.Add("Направо")
                ComboBox_group_2.Items.Add("Прямо+Направо")

            Case 3
                GroupBox_group_3.Enabled = True
                GroupBox_group_2.Enabled = True
                ComboBox_group_1.Text = "Налево"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_l.bmp")
                ComboBox_group_2.Text = "Прямо"
                PictureBox_group_2.Image = Image.FromFile(st & "/group_th.bmp")
                ComboBox_group_3.Text = "Направо"
                PictureBox_group_3.Image = Image.FromFile(st & "/group_r.bmp")
                TextBox_Pbulic_2.Text = 0
                TextBox_Parking_2.Text = 0
                TextBox_Pbulic_2.Text = 0
                TextBox_Parking_2.Text = 0
                TextBox_Lane_width_3.Text = ("3,6")
                TextBox_Pbulic_3.Text = 0
                TextBox_Parking_3.Text = 0

                ' In the three-group layout, groups 1 and 2 are each limited to a single choice,
                ' while the item list of group 3 is left as it was.
                ComboBox_group_1.Items.Clear()
                ComboBox_group_1.Items.Add("Налево")

                ComboBox_group_2.Items.Clear()
                ComboBox_group_2.Items.Add("Прямо")

        End Select
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item both save through saveelement.
    ''' </summary>
    Private Sub ToolStripButton_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_save.Click, СохранитьЭлементToolStripMenuItem.Click
        Call saveelement()
    End Sub


    Private Sub ComboBox_group_1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox_group_1.KeyUp

    End Sub

    Private Sub ComboBox_group_2_MouseDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox_group_2.MouseDown
    End Sub

    Private Sub ComboBox_group_2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox_group_2.KeyUp

    End Sub

    Private Sub ComboBox_group_3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox_group_3.KeyUp

    End Sub

    ''' <summary>
    ''' Maps the chosen movement text to its bitmap; text matching none of the seven options leaves
    ''' the current picture as it is.
    ''' </summary>
    Private Sub ComboBox_group_1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_group_1.SelectedIndexChanged
        Dim text As String
        text = ComboBox_group_1.Text

        If text = "Налево" Then
            PictureBox_group_1.Image = Image.FromFile(st & "/group_l.bmp")
        ElseIf text = "Прямо" Then
            PictureBox_group_1.Image = Image.FromFile(st & "/group_th.bmp")
        ElseIf text = "Направо" Then
            PictureBox_group_1.Image = Image.FromFile(st & "/group_r.bmp")
        ElseIf text = "Налево+Прямо" Then
            PictureBox_group_1.Image = Image.FromFile(st & "/group_l_th.bmp")
        ElseIf text = "Прямо+Направо" Then
            PictureBox_group_1.Image = Image.FromFile(st & "/group_th_r.bmp")
        ElseIf text = "Налево+Прямо+Направо" Then
            PictureBox_group_1.Image = Image.FromFile(st & "/group_l_th_r.bmp")
        ElseIf text = "Налево+Направо" Then
            PictureBox_group_1.Image = Image.FromFile(st & "/group_l_r.bmp")

        End If
    End Sub

    ''' <summary>
    ''' Same mapping as for group 1, applied to group 2's picture.
    ''' </summary>
    Private Sub ComboBox_group_2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_group_2.SelectedIndexChanged
        Dim text As String
        text = ComboBox_group_2.Text

        If text = "Налево" Then
            PictureBox_group_2.Image = Image.FromFile(st & "/group_l.bmp")
        ElseIf text = "Прямо" Then
            PictureBox_group_2.Image = Image.FromFile(st & "/group_th.bmp")
        ElseIf text = "Направо" Then
            PictureBox_group_2.Image = Image.FromFile(st & "/group_r.bmp")
        ElseIf text = "Налево+Прямо" Then
            PictureBox_group_2.Image = Image.FromFile(st & "/group_l_th.bmp")
        ElseIf text = "Прямо+Направо" Then
            PictureBox_group_2.Image = Image.FromFile(st & "/group_th_r.bmp")
        ElseIf text = "Налево+Прямо+Направо" Then
            PictureBox_group_2.Image = Image.FromFile(st & "/group_l_th_r.bmp")
        ElseIf text = "Налево+Направо" Then
            PictureBox_group_2.Image = Image.FromFile(st & "/group_l_r.bmp")

        End If
    End Sub

    ''' <summary>
    ''' Same mapping as for group 1, applied to group 3's picture.
    ''' </summary>
    Private Sub ComboBox_group_3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_group_3.SelectedIndexChanged
        Dim text As String
        text = ComboBox_group_3.Text

        If text = "Налево" Then
            PictureBox_group_3.Image = Image.FromFile(st & "/group_l.bmp")
        ElseIf text = "Прямо" Then
            PictureBox_group_3.Image = Image.FromFile(st & "/group_th.bmp")
        ElseIf text = "Направо" Then
            PictureBox_group_3.Image = Image.FromFile(st & "/group_r.bmp")
        ElseIf text = "Налево+Прямо" Then
            PictureBox_group_3.Image = Image.FromFile(st & "/group_l_th.bmp")
        ElseIf text = "Прямо+Направо" Then
            PictureBox_group_3.Image = Image.FromFile(st & "/group_th_r.bmp")
        ElseIf text = "Налево+Прямо+Направо" Then
            PictureBox_group_3.Image = Image.FromFile(st & "/group_l_th_r.bmp")
        ElseIf text = "Налево+Направо" Then
            PictureBox_group_3.Image = Image.FromFile(st & "/group_l_r.bmp")
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item both delete through deleteelement.
    ''' </summary>
    Private Sub delete_leg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_leg.Click, УдалитьЭлементToolStripMenuItem.Click
        Call deleteelement()
    End Sub

    ''' <summary>
    ''' Columns 9 to 11 hold candidate green, red and yellow values, and columns 6 to 8 hold the
    ''' values last accepted. Each candidate is clamped first; it is then accepted into 6 to 8, or
    ''' rejected and overwritten by them.
    ''' </summary>
    Public Sub signals_check()
        Dim green, red As Integer
        Dim yellow As Integer

        With DataSet1.Tables(3)
            For Each row As DataRow In .Rows
                green = row(9)
                red = row(10)
                yellow = row(11)

                ' A green or red value outside 1 to Cycle is replaced by Cycle, and a yellow
                ' outside 0 to 4 by 4; for example, with Cycle 90 a green of 0 or 120 becomes 90.
                If green <= 0 Or green > Cycle Then
                    green = Cycle
                    row(9) = Cycle
                End If

                If red <= 0 Or red > Cycle Then
                    red = Cycle
                    row(10) = Cycle
                End If

                If yellow < 0 Or yellow > 4 Then
                    yellow = 4
                    row(11) = 4
                End If

                ' And binds tighter than Or, so the candidate is rejected when green equals red,
                ' or when red falls strictly between green and green + yellow. With green 30 and
                ' yellow 3, a red of 32 is rejected, while a red of 40 is accepted into columns 6
                ' to 8.
                If green = red Or red > green And red < green + yellow Then
                    row(9) = row(6)
                    row(10) = row(7)
                    row(11) = row(8)
                Else
                    row(6) = row(9)
                    row(7) = row(10)
                    row(8) = row(11)
                End If
            Next
        End With
        ' Panel2 is repainted after every row has been checked.
        Panel2.Refresh()
    End Sub
End Class
