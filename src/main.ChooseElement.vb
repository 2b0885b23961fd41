' Fills the form's editing controls from the row chosen in one of its lists. A click or selection
' change on the approach grid or the pedestrian grid reads the key in column 0 of the matching row
' in DataSet1's first or second table. That key is stored in currentleg or currentpedes, the row
' is looked up again by it, and its columns are copied into text boxes, numeric spinners, check
' boxes and group pictures. The counts countlegs and countpedes gate each loader, and st is the
' folder the group bitmaps load from. Clicks and selection changes on the third grid are routed to
' choose_without.
Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the selected approach row into the editing controls. A grid without a current row
    ''' jumps to err. Any runtime error in the row, such as a missing image, a value outside a
    ''' NumericUpDown's range or an empty Select result, jumps to bad_row and is reported; controls
    ''' set before the failure keep the new values, and later ones keep the previous approach's.
    ''' </summary>
    Sub choose_leg() Handles DataGridView_list_legs.Click, DataGridView_list_legs.SelectionChanged
        On Error GoTo err
        ' With no approaches listed, the method returns at once and leaves every control and
        ' currentleg as they were.
        If countlegs = 0 Then
            Exit Sub
        End If
        ' The grid's current row index is used directly as the row index into the table, so the
        ' grid's row order must match the table's row order for the right key to be read.
        currentleg = DataSet1.Tables(0).Rows(DataGridView_list_legs.CurrentRow.Index).Item(0)
        ' A list being refilled or emptied may have no current row, which is passed over; a
        ' value of the row that the controls can't take is reported.
        On Error GoTo bad_row
        SplitContainer1.Panel2.Enabled = True
        Dim cr() As DataRow
        ' The row is found again by its key rather than by position; for example, currentleg 3
        ' gives the filter "Column1 =3", and only the first match cr(0) is read.
        cr = DataSet1.Tables(0).Select("Column1 =" & currentleg)
        TextBox_name_leg.Text = cr(0).Item(1)
        NumericUpDown_group.Value = cr(0).Item(2)
        NumericUpDown_AT.Value = cr(0).Item(3)
        ComboBox_PHF.Text = cr(0).Item(4)
        NumericUpDown_lanes_all.Value = cr(0).Item(5)
        NumericUpDown_lanes_l.Value = cr(0).Item(6)
        NumericUpDown_lanes_r.Value = cr(0).Item(7)
        TextBox_Intens_l.Text = cr(0).Item(8)
        ' Any nonzero flag counts as set: 0 clears the box and disables its button, while 1, 2 or
        ' any other value checks it and enables the button.
        If cr(0).Item(9) = 0 Then
            CheckBox_intens_l.Checked = False
            Button_intens_l.Enabled = False
        Else
            CheckBox_intens_l.Checked = True
            Button_intens_l.Enabled = True
        End If

        ' The through and right movements follow the same pattern as the left one, at columns
        ' 19/20 and 30/31; the columns in between are not read here.
        TextBox_Intens_th.Text = cr(0).Item(19)
        If cr(0).Item(20) = 0 Then
            CheckBox_intens_th.Checked = False
            Button_intens_th.Enabled = False
        Else
            CheckBox_intens_th.Checked = True
            Button_intens_th.Enabled = True
        End If

        TextBox_Intens_r.Text = cr(0).Item(30)
        If cr(0).Item(31) = 0 Then
            CheckBox_intens_r.Checked = False
            Button_intens_r.Enabled = False
        Else
            CheckBox_intens_r.Checked = True
            Button_intens_r.Enabled = True
        End If
        ' Each lane group takes four columns in the order width, type code, public transport,
        ' parking: 41–44 for group 1, 45–48 for group 2 and 49–52 for group 3.
        TextBox_Lane_width_1.Text = cr(0).Item(41)
        ' Type codes 1 to 7 each set a direction text and the matching bitmap; for example, 4
        ' gives the left+straight text and group_l_th.bmp. There is no Case Else, so any other
        ' code leaves the combo box and picture showing the previous approach's group.
        Select Case cr(0).Item(42)
            Case 1
                ComboBox_group_1.Text = "Налево"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_l.bmp")
            Case 2
                ComboBox_group_1.Text = "Прямо"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_th.bmp")
            Case 3
                ComboBox_group_1.Text = "Направо"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_r.bmp")
            Case 4
                ComboBox_group_1.Text = "Налево+Прямо"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_l_th.bmp")
            Case 5
                ComboBox_group_1.Text = "Прямо+Направо"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_th_r.bmp")
            Case 6
                ComboBox_group_1.Text = "Налево+Прямо+Направо"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_l_th_r.bmp")
            Case 7
                ComboBox_group_1.Text = "Налево+Направо"
                PictureBox_group_1.Image = Image.FromFile(st & "/group_l_r.bmp")
        End Select
        TextBox_Pbulic_1.Text = cr(0).Item(43)
        TextBox_Parking_1.Text = cr(0).Item(44)

        ' Column 2 holds the number of lane groups. A value of 2 or more loads group 2; a value of
        ' 1 skips groups 2 and 3, disables both boxes, and leaves their fields untouched.
        If cr(0).Item(2) >= 2 Then
            TextBox_Lane_width_2.Text = cr(0).Item(45)
            Select Case cr(0).Item(46)
                Case 1
                    ComboBox_group_2.Text = "Налево"
                    PictureBox_group_2.Image = Image.FromFile(st & "/group_l.bmp")
                Case 2
                    ComboBox_group_2.Text = "Прямо"
                    PictureBox_group_2.Image = Image.FromFile(st & "/group_th.bmp")
                Case 3
                    ComboBox_group_2.Text = "Направо"
                    PictureBox_group_2.Image = Image.FromFile(st & "/group_r.bmp")
                Case 4
                    ComboBox_group_2.Text = "Налево+Прямо"
                    PictureBox_group_2.Image = Image.FromFile(st & "/group_l_th.bmp")
                Case 5
                    ComboBox_group_2.Text = "Прямо+Направо"
                    PictureBox_group_2.Image = Image.FromFile(st & "/group_th_r.bmp")
                Case 6
                    ComboBox_group_2.Text = "Налево+Прямо+Направо"
                    PictureBox_group_2.Image = Image.FromFile(st & "/group_l_th_r.bmp")
                Case 7
                    ComboBox_group_2.Text = "Налево+Направо"
                    PictureBox_group_2.Image = Image.FromFile(st & "/group_l_r.bmp")
            End Select
            TextBox_Pbulic_2.Text = cr(0).Item(47)
            TextBox_Parking_2.Text = cr(0).Item(48)
        Else
            GroupBox_group_2.Enabled = False
            GroupBox_group_3.Enabled = False
        End If
        ' Group 3 is read only when the count is exactly 3; a count of 2 disables its box.
        If cr(0).Item(2) = 3 Then
            TextBox_Lane_width_3.Text = cr(0).Item(49)
            Select Case cr(0).Item(50)
                Case 1
                    ComboBox_group_3.Text = "Налево"
                    PictureBox_group_3.Image = Image.FromFile(st & "/group_l.bmp")
                Case 2
                    ComboBox_group_3.Text = "Прямо"
                    PictureBox_group_3.Image = Image.FromFile(st & "/group_th.bmp")
                Case 3
                    ComboBox_group_3.Text = "Направо"
                    PictureBox_group_3.Image = Image.FromFile(st & "/group_r.bmp")
                Case 4
                    ComboBox_group_3.Text = "Налево+Прямо"
                    PictureBox_group_3.Image = Image.FromFile(st & "/group_l_th.bmp")
                Case 5
                    ComboBox_group_3.Text = "Прямо+Направо"
                    PictureBox_group_3.Image = Image.FromFile(st & "/group_th_r.bmp")
                Case 6
                    ComboBox_group_3.Text = "Налево+Прямо+Направо"
                    PictureBox_group_3.Image = Image.FromFile(st & "/group_l_th_r.bmp")
                Case 7
                    ComboBox_group_3.Text = "Налево+Направо"
                    PictureBox_group_3.Image = Image.FromFile(st & "/group_l_r.bmp")
            End Select
            TextBox_Pbulic_3.Text = cr(0).Item(51)
            TextBox_Parking_3.Text = cr(0).Item(52)
        Else
            GroupBox_group_3.Enabled = False
        End If
        ' The CBD flag follows the same rule as the movement flags: 0 clears the box, and anything
        ' else checks it.
        If cr(0).Item(53) = 0 Then
            CheckBox_CBD.Checked = False
        Else
            CheckBox_CBD.Checked = True
        End If
        NumericUpDown_leg_phase.Value = cr(0).Item(54)
        NumericUpDown_grade.Value = cr(0).Item(55)
' On success, execution falls through to this label and exits, so the error message below is shown
' only after a jump to bad_row.
err:
        Exit Sub
bad_row:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Sub

    ''' <summary>
    ''' A click and a selection change both run the same loader, so selection changes made while the
    ''' list is refilled also reach choose_pedes.
    ''' </summary>
    Private Sub DataGridView_list_pedes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_list_pedes.Click
        choose_pedes()
    End Sub

    Private Sub DataGridView_list_pedes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_list_pedes.SelectionChanged
        choose_pedes()
    End Sub

    Sub choose_pedes()
        On Error GoTo err
        If countpedes = 0 Then
            Exit Sub
        End If
        ' The panel is enabled before the current row is read, so it stays enabled even when the
        ' grid has no current row and the method exits through err.
        Panel_pedes.Enabled = True
        currentpedes = DataSet1.Tables(1).Rows(DataGridView_list_pedes.CurrentRow.Index).Item(0)
        On Error GoTo bad_row
        Dim cr() As DataRow
        ' The pedestrian table is keyed by its "count" column; for example, currentpedes 2 gives
        ' the filter "count =2".
        cr = DataSet1.Tables(1).Select("count =" & currentpedes)
        TextBox_pedes_name.Text = cr(0).Item(1)
        TextBox_pedes_length.Text = cr(0).Item(2)
        TextBox_pedes_width.Text = cr(0).Item(3)
        NumericUpDown_pedes_number_lane.Value = cr(0).Item(4)
        TextBox_pedes_intens.Text = cr(0).Item(5)
        ' Unlike the approach flags, only the exact value 1 marks an all-time crossing, which
        ' locks the phase at 1. A value of 0 or 2 unchecks the box and loads the phase from column
        ' 7.
        If cr(0).Item(6) = 1 Then
            CheckBox_pedes_all_time.Checked = True
            NumericUpDown_pedes_phase.Enabled = False
            NumericUpDown_pedes_phase.Value = 1
        Else
            CheckBox_pedes_all_time.Checked = False
            NumericUpDown_pedes_phase.Enabled = True
            NumericUpDown_pedes_phase.Value = cr(0).Item(7)
        End If
' As in choose_leg, the normal path ends here without a message.
err:
        Exit Sub
bad_row:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Sub

    ''' <summary>
    ''' Both grid events for this list hand off to choose_without, mirroring the other two lists.
    ''' </summary>
    Private Sub DataGridView_list_without_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_list_without.Click
        choose_without()
    End Sub

    Private Sub DataGridView_list_without_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_list_without.SelectionChanged
        choose_without()
    End Sub
End Class
