Partial Public Class main
    Inherits System.Windows.Forms.Form

#Region "новое направление, ПП или конфликт"

    ''' <summary>
    ''' Adds an approach with the default values (one group of all three movements, AT 3, PHF 0,9,
    ''' one lane, lane width 3,6, phase 1) under the next free code and loads it into the editor.
    ''' </summary>
    Public Sub newleg()
        On Error GoTo Err1
        Dim col As Integer
        If step_number <> 1 Then step_image_1_Click(Nothing, Nothing)
        Dim row As DataRow = DataSet1.Tables(0).NewRow()
        For col = 2 To 55
            row(col) = 0
        Next
        row(0) = new_key(DataSet1.Tables(0))
        row(1) = "Подход " & row(0)
        row(2) = 1
        row(3) = 3
        row(4) = 0.9
        row(5) = 1
        row(41) = 3.6
        row(42) = 6
        row(45) = 3.6
        row(49) = 3.6
        row(54) = 1
        DataSet1.Tables(0).Rows.Add(row)
        countlegs = countlegs + 1
        calculated = 0
        select_last(DataGridView_list_legs)
        choose_leg()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    ''' <summary>
    ''' Adds a crossing 10 m long and 3 m wide over two lanes, served in phase 1.
    ''' </summary>
    Public Sub newpedes()
        On Error GoTo Err1
        If step_number <> 2 Then step_image_2_Click(Nothing, Nothing)
        Dim key As Integer = new_key(DataSet1.Tables(1))
        DataSet1.Tables(1).Rows.Add(key, "Переход " & key, 10, 3, 2, 0, 0, 1)
        countpedes = countpedes + 1
        calculated = 0
        select_last(DataGridView_list_pedes)
        choose_pedes()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    ''' <summary>
    ''' Adds a conflict with nothing chosen yet. currentwithout is set to 0 so that choose_without
    ''' refills its lists from the approaches and crossings.
    ''' </summary>
    Public Sub newconflict()
        On Error GoTo Err1
        If step_number <> 3 Then step_image_3_Click(Nothing, Nothing)
        Dim key As Integer = new_key(DataSet1.Tables(2))
        DataSet1.Tables(2).Rows.Add(key, "Конфликт " & key, 0, 0, 0, 0, 0, 0, 0, 0, 0)
        countwithout = countwithout + 1
        calculated = 0
        select_last(DataGridView_list_without)
        currentwithout = 0
        choose_without()
        Exit Sub
Err1:
        MsgBox("Ошибка", MsgBoxStyle.Critical, "Непредвиденная ошибка!")
    End Sub

    ''' <summary>
    ''' The largest key in column 0 plus one, or 1 for an empty table.
    ''' </summary>
    Private Function new_key(ByVal table As DataTable) As Integer
        new_key = 1
        For Each row As DataRow In table.Rows
            If row(0) >= new_key Then new_key = row(0) + 1
        Next
    End Function

    Private Sub select_last(ByVal grid As DataGridView)
        grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells(0)
    End Sub

#End Region

#Region "сохранение и удаление элемента"

    ''' <summary>
    ''' Writes the editor of the current step into the current row of table 0, 1 or 2. An approach
    ''' whose lane groups fail group_check, or any entry that does not convert, leaves the row as
    ''' it was. The detailed volumes are written by Timer1 from the dialog, not from here.
    ''' </summary>
    Public Sub saveelement()
        On Error GoTo Err1
        Dim row As DataRow = Nothing
        Select Case step_number
            Case 1
                If group_check(NumericUpDown_group.Value, ComboBox_group_1.Text, ComboBox_group_2.Text, ComboBox_group_3.Text) = 0 Then GoTo Err1
                row = DataSet1.Tables(0).Select("Column1 =" & currentleg)(0)
                row.BeginEdit()
                row(1) = TextBox_name_leg.Text
                row(2) = NumericUpDown_group.Value
                row(3) = NumericUpDown_AT.Value
                row(4) = ComboBox_PHF.Text
                row(5) = NumericUpDown_lanes_all.Value
                row(6) = NumericUpDown_lanes_l.Value
                row(7) = NumericUpDown_lanes_r.Value
                row(8) = TextBox_Intens_l.Text
                row(9) = IIf(CheckBox_intens_l.Checked, 1, 0)
                row(19) = TextBox_Intens_th.Text
                row(20) = IIf(CheckBox_intens_th.Checked, 1, 0)
                row(30) = TextBox_Intens_r.Text
                row(31) = IIf(CheckBox_intens_r.Checked, 1, 0)
                ' Each lane group takes four columns from 41 on; a group beyond the count gets type 0.
                row(41) = TextBox_Lane_width_1.Text
                row(42) = group_id(ComboBox_group_1.Text)
                row(43) = TextBox_Pbulic_1.Text
                row(44) = TextBox_Parking_1.Text
                row(45) = TextBox_Lane_width_2.Text
                row(46) = IIf(NumericUpDown_group.Value >= 2, group_id(ComboBox_group_2.Text), 0)
                row(47) = TextBox_Pbulic_2.Text
                row(48) = TextBox_Parking_2.Text
                row(49) = TextBox_Lane_width_3.Text
                row(50) = IIf(NumericUpDown_group.Value = 3, group_id(ComboBox_group_3.Text), 0)
                row(51) = TextBox_Pbulic_3.Text
                row(52) = TextBox_Parking_3.Text
                row(53) = IIf(CheckBox_CBD.Checked, 1, 0)
                row(54) = NumericUpDown_leg_phase.Value
                row(55) = NumericUpDown_grade.Value
            Case 2
                row = DataSet1.Tables(1).Select("count =" & currentpedes)(0)
                row.BeginEdit()
                row(1) = TextBox_pedes_name.Text
                row(2) = TextBox_pedes_length.Text
                row(3) = TextBox_pedes_width.Text
                row(4) = NumericUpDown_pedes_number_lane.Value
                row(5) = TextBox_pedes_intens.Text
                row(6) = IIf(CheckBox_pedes_all_time.Checked, 1, 0)
                row(7) = NumericUpDown_pedes_phase.Value
            Case 3
                row = DataSet1.Tables(2).Select("count =" & currentwithout)(0)
                row.BeginEdit()
                row(1) = TextBox_name_without.Text
                row(2) = list_code(ListBox_without_1.Text)
                row(3) = list_group(ListBox_without_1.Text)
                row(4) = list_code(ListBox_without_2.Text)
                row(5) = list_group(ListBox_without_2.Text)
                row(6) = list_code(ListBox_without_2_1.Text)
                row(7) = IIf(CheckBox_arrow.Checked, 1, 0)
                row(8) = list_code(ListBox_without_3.Text)
                row(9) = list_group(ListBox_without_3.Text)
                row(10) = list_code(ListBox_without_3_1.Text)
            Case Else
                Exit Sub
        End Select
        row.EndEdit()
        calculated = 0
        Exit Sub
Err1:
        If row IsNot Nothing Then row.CancelEdit()
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Sub

    ' The conflict lists show "code_name_k_group" for a lane group and "code_name" for a crossing;
    ' the code is the text before the first "_", k the part before the last one, and "" is none.
    Private Function list_code(ByVal text As String) As Integer
        If text <> "" Then list_code = CInt(text.Split("_"c)(0))
    End Function

    Private Function list_group(ByVal text As String) As Integer
        Dim parts() As String = text.Split("_"c)
        If parts.Length > 2 Then list_group = CInt(parts(parts.Length - 2))
    End Function

    ''' <summary>
    ''' Removes the current row of the current step's list and shows the step again. With nothing
    ''' selected the handler ends without a change.
    ''' </summary>
    Public Sub deleteelement()
        On Error GoTo err
        Select Case step_number
            Case 1
                DataSet1.Tables(0).Rows.RemoveAt(DataGridView_list_legs.CurrentRow.Index)
                countlegs = countlegs - 1
                currentleg = 0
                step_image_1_Click(Nothing, Nothing)
            Case 2
                DataSet1.Tables(1).Rows.RemoveAt(DataGridView_list_pedes.CurrentRow.Index)
                countpedes = countpedes - 1
                currentpedes = 0
                step_image_2_Click(Nothing, Nothing)
            Case 3
                DataSet1.Tables(2).Rows.RemoveAt(DataGridView_list_without.CurrentRow.Index)
                countwithout = countwithout - 1
                currentwithout = 0
                step_image_3_Click(Nothing, Nothing)
            Case Else
                Exit Sub
        End Select
        calculated = 0
err:
    End Sub

#End Region

#Region "шаги 1-3"

    Private Sub step_image_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles step_image_3.Click

        step_number = 3

        DataGridView_list_legs.Visible = False
        DataGridView_list_pedes.Visible = False
        DataGridView_list_without.Visible = True

        ' The conflict stays locked until choose_without loads one. currentwithout 0 makes it
        ' refill its lists, so approaches and crossings entered since then are offered.
        GroupBox_without.Enabled = False
        currentwithout = 0
        choose_without()

        Panel_without_conflict.Visible = True

        SplitContainer1.Panel2.Enabled = True

        step_image_4_h.BackColor = Color.Transparent
        step_image_3_h.BackColor = Color.White
        step_image_2_h.BackColor = Color.Transparent
        step_image_1_h.BackColor = Color.Transparent

        StatusStrip1.Items(2).Visible = True
        StatusStrip1.Items(0).Visible = False
        StatusStrip1.Items(1).Visible = False
        StatusStrip1.Items(3).Visible = False

        Panel_pedes.Visible = False
        Panel_timing.Visible = False

        Refresh()

    End Sub

    ''' <summary>
    ''' The rule of choose_pedes: a crossing served all the time keeps phase 1, locked.
    ''' </summary>
    Private Sub CheckBox_pedes_all_time_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_pedes_all_time.CheckedChanged
        If CheckBox_pedes_all_time.Checked = True Then
            NumericUpDown_pedes_phase.Value = 1
            NumericUpDown_pedes_phase.Enabled = False
        Else
            NumericUpDown_pedes_phase.Enabled = True
        End If
    End Sub

    Private Sub name_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_name_leg.KeyUp, TextBox_pedes_name.KeyUp, TextBox_name_without.KeyUp
        If e.KeyCode = Keys.Enter Then saveelement()
    End Sub

#End Region

#Region "справка"

    Private Sub ОПрограммеToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОПрограммеToolStripMenuItem.Click
        MsgBox("Светофор 2.0" & vbCrLf & "Оценка регулируемого пересечения: режим светофорного регулирования, задержки и уровень обслуживания." & vbCrLf & vbCrLf & "Демонстрационная версия.", MsgBoxStyle.Information, "О программе")
    End Sub

    Private Sub РуководствоКПрименениюToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles РуководствоКПрименениюToolStripMenuItem.Click
        MsgBox("1. Подходы: группы полос, число полос, интенсивности движения, фаза." & vbCrLf & _
            "2. Пешеходные переходы: длина, ширина, интенсивность пешеходов, фаза." & vbCrLf & _
            "3. Конфликтные потоки: встречная и конфликтная группы, пересекаемые переходы, стрелка." & vbCrLf & _
            "4. Режим регулирования: длина цикла, распределение зеленого времени по фазам, сдвиг сигналов." & vbCrLf & vbCrLf & _
            "Расчет (LOS): задержки и уровни обслуживания групп, подходов и перекрестка в целом; результаты выводятся в Excel и AutoCAD.", MsgBoxStyle.Information, "Руководство к применению")
    End Sub

#End Region

End Class
