Partial Public Class main
    Inherits System.Windows.Forms.Form

#Region "шаг 4: режим регулирования"

    Private Sub step_image_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles step_image_4.Click

        step_number = 4
        signals_rebuild()

        DataGridView_list_legs.Visible = False
        DataGridView_list_pedes.Visible = False
        DataGridView_list_without.Visible = False

        TextBox_cycle_length.Text = Cycle
        Panel_timing.Visible = True
        SplitContainer1.Panel2.Enabled = True

        step_image_4_h.BackColor = Color.White
        step_image_3_h.BackColor = Color.Transparent
        step_image_2_h.BackColor = Color.Transparent
        step_image_1_h.BackColor = Color.Transparent

        StatusStrip1.Items(3).Visible = True
        StatusStrip1.Items(0).Visible = False
        StatusStrip1.Items(1).Visible = False
        StatusStrip1.Items(2).Visible = False

        Panel_pedes.Visible = False
        Panel_without_conflict.Visible = False

        Refresh()

    End Sub

    ''' <summary>
    ''' Rebuilds table 3 from tables 0-2: every lane group of every approach ("авт") in approach
    ''' order, then every crossing ("пеш"), with the static saturation flow factors. The results
    ''' of the last calculation are dropped.
    ''' </summary>
    Public Sub signals_rebuild()
        On Error GoTo Err1
        Dim old As DataTable = DataSet1.Tables(3).Copy()
        Dim row As DataRow
        Dim k, type, N As Integer
        DataSet1.Tables(3).Rows.Clear()
        For Each leg As DataRow In DataSet1.Tables(0).Rows
            For k = 1 To leg(2)
                ' Group k takes columns 41-44, 45-48 or 49-52: width, type, buses, parking.
                type = leg(38 + 4 * k)
                row = new_signal(old, "авт", leg(1), group(type))
                N = lanes(type, leg(5), leg(6), leg(7))
                row(15) = leg(54)
                row(16) = N
                row(17) = leg(8)
                row(18) = leg(19)
                row(19) = leg(30)
                row(26) = leg(3)
                row(28) = group_V(type, leg(8), leg(19), leg(30)) / leg(4)
                row(20) = 1 + (leg(37 + 4 * k) - 3.6) / 9
                row(21) = 1 - leg(55) / 200
                If leg(40 + 4 * k) = 0 Then
                    row(22) = 1
                Else
                    row(22) = (N - 0.1 - 18 * leg(40 + 4 * k) / 3600) / N
                End If
                row(23) = (N - 14.4 * leg(39 + 4 * k) / 3600) / N
                row(24) = IIf(leg(53) = 0, 1, 0.9)
                row(25) = 1
                ' The conflicts of this group come from the conflict row about it.
                For Each conflict As DataRow In DataSet1.Tables(2).Rows
                    If conflict(2) = leg(0) And conflict(3) = k Then
                        row(12) = conflict(4)
                        row(13) = conflict(5)
                        row(14) = conflict(6)
                        row(43) = conflict(7)
                        row(44) = conflict(8)
                        row(45) = conflict(9)
                        row(46) = conflict(10)
                    End If
                Next
            Next
        Next
        For Each crossing As DataRow In DataSet1.Tables(1).Rows
            row = new_signal(old, "пеш", crossing(1), "")
            ' 999 marks a crossing served all the time; Timer1 gives it green over the whole cycle.
            row(15) = IIf(crossing(6) = 1, 999, crossing(7))
            row(28) = crossing(5)
        Next
        calculated = 0
        Panel2.Refresh()
        Exit Sub
Err1:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Sub

    ''' <summary>
    ''' Adds a row to table 3 with every figure 0. It keeps columns 6-11 of the old row of the same
    ''' type, name and (for "авт") group; a new group starts with Cycle, Cycle, 0.
    ''' </summary>
    Private Function new_signal(ByVal old As DataTable, ByVal type As String, ByVal name As String, ByVal grp As String) As DataRow
        Dim col As Integer
        Dim row As DataRow = DataSet1.Tables(3).NewRow()
        For col = 4 To 46
            row(col) = 0
        Next
        row(0) = DataSet1.Tables(3).Rows.Count + 1
        row(1) = type
        row(2) = name
        row(3) = grp
        row(5) = ""
        row(38) = ""
        row(6) = Cycle
        row(7) = Cycle
        row(9) = Cycle
        row(10) = Cycle
        For Each o As DataRow In old.Rows
            If o(1) = type And o(2) = name And (type = "пеш" Or o(3) = grp) Then
                For col = 6 To 11
                    row(col) = o(col)
                Next
            End If
        Next
        DataSet1.Tables(3).Rows.Add(row)
        Return row
    End Function

    Private Sub ToolStripButton_Phases_allocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Phases_allocation.Click, РаспределениеЗеленогоВремениПоФазамToolStripMenuItem.Click
        ' Timer1 applies the phases once the dialog sets counted_phases.
        Dim PA As New phase_allocation
        PA.ShowDialog()
    End Sub

    ''' <summary>
    ''' Moves the end of green (column 9) of the group selected in DataGridView4 by time_step; a
    ''' shift moves its start (column 10) with it. signals_check then keeps or reverts the edit.
    ''' </summary>
    Private Sub move_green(ByVal direction As String, ByVal shift As Boolean)
        On Error GoTo err
        Dim row As DataRow = DataSet1.Tables(3).Rows(DataGridView4.CurrentRow.Index)
        row(9) = move_signal(row(9), direction)
        If shift Then row(10) = move_signal(row(10), direction)
        signals_check()
err:
    End Sub

    Private Sub ToolStripButton_minus_g_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_minus_g.Click, УменьшениеЗеленогоВремениНа1СToolStripMenuItem.Click
        move_green("left", False)
    End Sub

    Private Sub ToolStripButton_plus_g_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_plus_g.Click, УвеличениеЗеленогоВремениНа1СToolStripMenuItem.Click
        move_green("right", False)
    End Sub

    Private Sub ToolStripButton_lrft_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_lrft_all.Click, СместитьВлевоНа1СToolStripMenuItem.Click
        move_green("left", True)
    End Sub

    Private Sub ToolStripButton_right_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_right_all.Click, СместитьВправоНа1СToolStripMenuItem.Click
        move_green("right", True)
    End Sub

    Private Sub ToolStripComboBox_step_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripComboBox_step.KeyUp
        On Error GoTo 1
        If e.KeyCode = Keys.Enter Then time_step = CInt(ToolStripComboBox_step.Text)
        Exit Sub
1:
        MsgBox("Ошибка ввода данных!", vbCritical, "Ошибка")
    End Sub

    Private Sub TextBox_cycle_length_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_cycle_length.KeyUp
        On Error GoTo 1
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim new_cycle As Integer = CInt(TextBox_cycle_length.Text)
        If new_cycle <= 0 Then GoTo 1
        Cycle = new_cycle
        signals_check()
        Exit Sub
1:
        MsgBox("Ошибка ввода данных!", vbCritical, "Ошибка")
    End Sub

    ''' <summary>
    ''' Sets the analysis period T in hours from the minutes at the end of the item's name, so
    ''' Menu_T_15 gives 0,25, and leaves only that item checked.
    ''' </summary>
    Private Sub Menu_T_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_T_60.Click, Menu_T_45.Click, Menu_T_30.Click, Menu_T_15.Click, Menu_T_10.Click
        For Each item As ToolStripMenuItem In Menu_oebserv_T.DropDownItems
            item.Checked = item Is sender
        Next
        T = CDec(Mid(sender.Name, 8)) / 60
    End Sub

#End Region

#Region "расчет задержек и уровня обслуживания"

    ''' <summary>
    ''' Computes, from the timing in table 3, the delay and level of service of every vehicle group
    ''' with a volume and every crossing, the volume-weighted delay of each approach and of the
    ''' whole intersection.
    ''' </summary>
    Private Sub LOS_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOS_ToolStripButton.Click, РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem.Click
        On Error GoTo 1
        step_image_4_Click(Nothing, Nothing)
        Lost = CDec(ToolStripComboBox_Lost_time.Text)
        Dim row As DataRow
        Dim s(), o(), r() As Integer
        Dim V, S_, ge_, c As Integer
        Dim fl, fr, flp, frp, g_C, X, Nped, gmin As Decimal
        For Each row In DataSet1.Tables(3).Rows
            If row(1) = "авт" And row(28) > 0 Then
                s = signal_values(row)
                o = signal_values(find_signal(row(12), row(13)))
                r = signal_values(find_signal(row(44), row(45)))
                V = group_V(s(8), s(4), s(5), s(6))
                ' Left turns: protected by an arrow or without an opposing group, or else
                ' filtered through the opposing flow.
                If row(43) <> 0 Or row(12) = 0 Then
                    fl = flt0(s(8), s(4), V)
                Else
                    fl = Flt(s(8), o(8), s(0), s(1), s(2), o(0), o(1), o(2), s(3), o(3), s(4), s(5), s(6), o(4), o(5), o(6), o(7), row(43))
                End If
                If row(44) = 0 Then
                    fr = frt0(s(8), s(6), V, s(3))
                Else
                    fr = Frt(s(8), r(8), s(0), s(1), s(2), r(0), r(1), r(2), s(3), r(3), s(4), s(5), s(6), r(4), r(5), r(6))
                End If
                flp = Fplt(s(8), s(0), s(1), s(2), o(0), o(1), o(2), s(3), o(3), s(4), s(5), s(6), pedestrians(row(14)), gq_temp, vo_temp)
                frp = Fprt(s(8), s(0), s(1), s(2), r(0), r(1), r(2), s(3), r(3), s(4), s(5), s(6), pedestrians(row(46)))
                S_ = group_S(s(3), row(20), row(21), row(22), row(23), row(24), fl, fr, flp, frp)
                ge_ = ge(s(0), s(1), s(2))
                g_C = CDec(ge_) / Cycle
                c = S_ * g_C
                X = CDec(row(28)) / c
                row(39) = fl
                row(40) = fr
                row(41) = flp
                row(42) = frp
                row(27) = S_
                row(29) = ge_
                row(30) = g_C
                row(31) = c
                row(32) = X
                row(33) = CDec(row(28)) / S_
                row(34) = d1(g_C, X)
                row(35) = d2(X, c)
                row(36) = PF(s(7), g_C)
                row(4) = row(34) * row(36) + row(35)
                row(5) = LOS(row(4))
            ElseIf row(1) = "пеш" Then
                row(4) = dp(row(6), row(7), row(8))
                row(5) = LOSp(row(4))
                ' Minimum pedestrian green from the crossing's length and width and the pedestrians
                ' that arrive in one cycle.
                For Each crossing As DataRow In DataSet1.Tables(1).Rows
                    If crossing(1) = row(2) Then
                        Nped = CDec(crossing(5)) * Cycle / 3600
                        If crossing(3) > 3 Then
                            gmin = 3.2 + crossing(2) / 1.2 + 0.81 * Nped / crossing(3)
                        Else
                            gmin = 3.2 + crossing(2) / 1.2 + 0.27 * Nped
                        End If
                        row(3) = "gmin = " & Math.Ceiling(gmin)
                    End If
                Next
            End If
        Next
        signals_average()
        TextBox_d.Text = Math.Round(d_all, 2)
        TextBox_LOS.Text = LOS_all
        calculated = 1
        Panel2.Refresh()
        Exit Sub
1:
        MsgBox("Ошибка ввода данных!", vbCritical, "Ошибка")
    End Sub

    ''' <summary>
    ''' Volume-weighted delays: da and LOSa in every row of each approach, and d_all and LOS_all
    ''' over all vehicle groups.
    ''' </summary>
    Private Sub signals_average()
        Dim sum_dV, sum_V, a_dV, a_V As Decimal
        For Each row As DataRow In DataSet1.Tables(3).Rows
            If row(1) = "авт" Then
                a_dV = 0
                a_V = 0
                For Each group_row As DataRow In DataSet1.Tables(3).Rows
                    If group_row(1) = "авт" And group_row(2) = row(2) Then
                        a_dV = a_dV + group_row(4) * group_row(28)
                        a_V = a_V + group_row(28)
                    End If
                Next
                If a_V > 0 Then
                    row(37) = a_dV / a_V
                    row(38) = LOS(row(37))
                End If
                sum_dV = sum_dV + row(4) * row(28)
                sum_V = sum_V + row(28)
            End If
        Next
        d_all = 0
        If sum_V > 0 Then d_all = sum_dV / sum_V
        LOS_all = LOS(d_all)
    End Sub

    ''' <summary>
    ''' Gend, REnd, Yellow, lanes, LT, TH, RT, AT and group type of a row of table 3; zeros for
    ''' none.
    ''' </summary>
    Private Function signal_values(ByVal row As DataRow) As Integer()
        If row Is Nothing Then Return New Integer(8) {}
        Return New Integer() {row(6), row(7), row(8), row(16), row(17), row(18), row(19), row(26), group_id(row(3))}
    End Function

    ''' <summary>
    ''' The "авт" row of lane group k of the approach with this code, found through the approach's
    ''' name and the group's text; Nothing for none.
    ''' </summary>
    Private Function find_signal(ByVal code As Integer, ByVal k As Integer) As DataRow
        For Each leg As DataRow In DataSet1.Tables(0).Rows
            If leg(0) = code And k > 0 Then
                For Each row As DataRow In DataSet1.Tables(3).Rows
                    If row(1) = "авт" And row(2) = leg(1) And row(3) = group(leg(38 + 4 * k)) Then Return row
                Next
            End If
        Next
        Return Nothing
    End Function

    ' Pedestrians per hour of the crossing with this code, 0 for none.
    Private Function pedestrians(ByVal code As Integer) As Integer
        For Each crossing As DataRow In DataSet1.Tables(1).Rows
            If crossing(0) = code Then pedestrians = crossing(5)
        Next
    End Function

#End Region

#Region "AutoCAD"

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' SaveFileDialog1_FileOk exports while acad is 1 and then clears it; a cancelled dialog
        ' clears it here.
        acad = 1
        SaveFileDialog1.Filter = "(AutoCAD)*.scr|*.scr"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then acad = 0
    End Sub

    ''' <summary>
    ''' Writes the signal plan to acad_name as an AutoCAD script: the title, then for each row of
    ''' table 3 its name and group and its bar as Paints draws it, red over the whole cycle, then
    ''' green and amber over it, each split in two where it wraps past the cycle end.
    ''' </summary>
    Public Sub acad_export()
        ' AutoCAD reads a script in the ANSI code page, 1251 for Russian texts.
        Dim file As New System.IO.StreamWriter(acad_name, False, System.Text.Encoding.GetEncoding(1251))
        Dim y As Integer = -5
        file.WriteLine("_TEXT 0,0 5 0 " & str_from_Me_text(Me.Text))
        For Each i As DataRow In DataSet1.Tables(3).Rows
            y = y - 15
            file.WriteLine("_TEXT 0," & str_from_deci(y - 2) & " 4 0 " & i(2) & " " & i(3))
            acad_line(file, 1, 0, Cycle, y)
            If i(7) < i(6) Then
                acad_line(file, 3, i(7), i(6), y)
            Else
                acad_line(file, 3, i(7), Cycle, y)
                acad_line(file, 3, 0, i(6), y)
            End If
            If (i(6) + i(8)) <= Cycle Then
                acad_line(file, 2, i(6), i(6) + i(8), y)
            Else
                acad_line(file, 2, i(6), Cycle, y)
                acad_line(file, 2, 0, i(6) + i(8) - Cycle, y)
            End If
        Next
        file.Close()
    End Sub

    ' One line of the given colour from time t1 to t2 at height y; time maps onto x 119..480 as in
    ' Paints.
    Private Sub acad_line(ByVal file As System.IO.StreamWriter, ByVal color As Integer, ByVal t1 As Integer, ByVal t2 As Integer, ByVal y As Integer)
        file.WriteLine("_COLOR " & color)
        file.WriteLine("_LINE " & str_from_deci(Math.Round(119 + CDec(t1) * 361 / Cycle, 2)) & "," & str_from_deci(y) & " " & str_from_deci(Math.Round(119 + CDec(t2) * 361 / Cycle, 2)) & "," & str_from_deci(y))
        file.WriteLine()
    End Sub

#End Region

End Class
