' Steps 1-3: approaches, crossings and conflicts entered in the editor.
Public Class ElementTests
    <Fact>
    Public Sub NewApproachGetsDefaultsAndTheNextCode()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        form.create_leg.PerformClick()
        ' Two clicks make two approaches: the second row gets code 2 and the default name "Подход
        ' 2", and currentleg points at the newer one.
        Dim row As DataRow = form.DataSet1.Tables(0).Rows(1)
        Assert.Equal(2, row(0))
        Assert.Equal("Подход 2", row(1))
        Assert.Equal(2L, currentleg)
        Assert.Equal("Подход 2", form.TextBox_name_leg.Text)
        Assert.Equal("Налево+Прямо+Направо", form.ComboBox_group_1.Text)
        ' The default PHF text is written with a decimal comma, as the combo box holds it.
        Assert.Equal("0,9", form.ComboBox_PHF.Text)
        Assert.True(form.SplitContainer1.Panel2.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub ApproachWithTwoGroupsAndDetailedLeftVolumeIsSaved()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        ' Raising the group count to 2 enables the second group box and gives each group picture
        ' an image.
        form.NumericUpDown_group.Value = 2
        Assert.True(form.GroupBox_group_2.Enabled)
        Assert.NotNull(form.PictureBox_group_1.Image)
        Assert.NotNull(form.PictureBox_group_2.Image)
        form.CheckBox_intens_l.Checked = True
        ' Answer fills the detailed-volume dialog that Button_intens_l opens, with class counts
        ' 100 and 10, then presses OK.
        Answer = Sub(open As Form)
                     Dim dialog As intens_detailed = open
                     dialog.Text1.Text = "100"
                     dialog.Text2.Text = "10"
                     dialog.Button1.PerformClick()
                 End Sub
        form.Button_intens_l.PerformClick()
        ' The dialog's result reaches TextBox_Intens_l only when the form's Timer1 handler runs,
        ' so the total 111 is checked after Tick.
        Tick(form)
        Assert.Equal("111", form.TextBox_Intens_l.Text)
        form.TextBox_name_leg.Text = "Север"
        form.ToolStripButton_save.PerformClick()
        Dim row As DataRow = form.DataSet1.Tables(0).Rows(0)
        ' The saved row keeps the new name, the two groups and the total 111, and after it the
        ' values 1, 100, 10 and 0 from the detailed entry.
        Assert.Equal(New Object() {"Север", 2, 111, 1, 100, 10, 0}, New Object() {row(1), row(2), row(8), row(9), row(10), row(11), row(12)})
        Assert.Equal(New Object() {1, 5, 0}, New Object() {row(42), row(46), row(50)})
        ' Saving an approach leaves calculated at 0, so no calculation counts as done.
        Assert.Equal(0, calculated)
        form.Close()
    End Sub

    <Fact>
    Public Sub BadClassCountKeepsTheDialogOpen()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        form.CheckBox_intens_th.Checked = True
        ' Records whether the dialog was still visible after OK was pressed with a non-numeric
        ' count.
        Dim stayed As Boolean
        ' OK is pressed once the answer has returned, so that its message box can be answered too.
        Answer = Sub(open As Form)
                     Dim dialog As intens_detailed = open
                     dialog.Text1.Text = "много"
                     ' BeginInvoke queues the clicks so that OK's error box is answered by Closer;
                     ' Button2 then closes the dialog that OK refused to close.
                     open.BeginInvoke(Sub()
                                          dialog.Button1.PerformClick()
                                          stayed = dialog.Visible
                                          dialog.Button2.PerformClick()
                                      End Sub)
                 End Sub
        form.Button_intens_th.PerformClick()
        Assert.True(stayed)
        Tick(form)
        ' The refused entry is reported under the caption "Ошибка!", and neither update_intens nor
        ' column 19 of the approach changes.
        Assert.Contains("Ошибка!", Shown)
        Assert.Equal(0, update_intens)
        Assert.Equal(0, form.DataSet1.Tables(0).Rows(0)(19))
        ' Counts whose weighted sum is out of range are reported once and dropped.
        Answer = Sub(open As Form)
                     Dim dialog As intens_detailed = open
                     dialog.Text9.Text = "1000000000"
                     dialog.Button1.PerformClick()
                 End Sub
        form.Button_intens_th.PerformClick()
        ' Two ticks with one "Ошибка" caption show the out-of-range sum is reported on one Timer1
        ' pass and not on the next.
        Tick(form)
        Tick(form)
        Assert.Equal(1, Shown.FindAll(Function(caption) caption = "Ошибка").Count)
        Assert.Equal(0, update_intens)
        form.Close()
    End Sub

    <Fact>
    Public Sub InvalidGroupsOrEntryLeaveTheApproachAsItWas()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        form.TextBox_name_leg.Text = "Восток"
        form.NumericUpDown_group.Value = 2
        ' The default first group is followed by a second "Налево" group, and save refuses this
        ' split, so the row keeps its default name.
        form.ComboBox_group_2.Text = "Налево"
        form.ToolStripButton_save.PerformClick()
        Assert.Equal("Подход 1", form.DataSet1.Tables(0).Rows(0)(1))
        form.ComboBox_group_2.Text = "Направо"
        ' With a valid split, the save is now refused for the non-numeric lane width.
        form.TextBox_Lane_width_1.Text = "широкая"
        form.ToolStripButton_save.PerformClick()
        Assert.Equal("Подход 1", form.DataSet1.Tables(0).Rows(0)(1))
        ' Skip(2) passes over the start-up notices, leaving one "Ошибка" caption for each refused
        ' save.
        Assert.Equal(New String() {"Ошибка", "Ошибка"}, Shown.Skip(2).ToArray())
        form.Close()
    End Sub

    <Fact>
    Public Sub ClickingAnApproachLoadsIt()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        form.TextBox_Intens_l.Text = "70"
        form.ToolStripButton_save.PerformClick()
        form.create_leg.PerformClick()
        form.DataGridView_list_legs.CurrentCell = form.DataGridView_list_legs.Rows(0).Cells(0)
        ' The Click raised on the list loads the first approach with its saved volume 70.
        Raise(form.DataGridView_list_legs, "OnClick", EventArgs.Empty)
        Assert.Equal("Подход 1", form.TextBox_name_leg.Text)
        Assert.Equal("70", form.TextBox_Intens_l.Text)
        ' Moving CurrentCell alone loads the second approach; that approach was never given a left
        ' volume, so the box shows 0.
        form.DataGridView_list_legs.CurrentCell = form.DataGridView_list_legs.Rows(1).Cells(0)
        Assert.Equal("Подход 2", form.TextBox_name_leg.Text)
        Assert.Equal("0", form.TextBox_Intens_l.Text)
        ' The list's context menu refreshes it.
        form.ToolStripMenuItem4.PerformClick()
        form.Close()
    End Sub

    <Fact>
    Public Sub EnterInANameBoxSavesTheElement()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        form.TextBox_name_leg.Text = "Север"
        ' PressEnter raises OnKeyUp with Enter. For approaches, crossings and conflicts alike,
        ' Enter in the name box saves the element, and its list grid then shows the name in column
        ' 1.
        PressEnter(form.TextBox_name_leg)
        form.Create_pedes.PerformClick()
        form.TextBox_pedes_name.Text = "Школа"
        PressEnter(form.TextBox_pedes_name)
        form.Create_without.PerformClick()
        form.TextBox_name_without.Text = "Поворот"
        PressEnter(form.TextBox_name_without)
        Assert.Equal("Север", form.DataGridView_list_legs.Rows(0).Cells(1).Value)
        Assert.Equal("Школа", form.DataGridView_list_pedes.Rows(0).Cells(1).Value)
        Assert.Equal("Поворот", form.DataGridView_list_without.Rows(0).Cells(1).Value)
        form.Close()
    End Sub

    <Fact>
    Public Sub CrossingServedAllTheTimeLocksPhaseOne()
        Dim form As main = Start()
        form.Create_pedes.PerformClick()
        form.NumericUpDown_pedes_phase.Value = 3
        ' Ticking "served all the time" forces the phase back to 1 and disables the phase control,
        ' so the 3 chosen before is lost.
        form.CheckBox_pedes_all_time.Checked = True
        Assert.Equal(1D, form.NumericUpDown_pedes_phase.Value)
        Assert.False(form.NumericUpDown_pedes_phase.Enabled)
        form.ToolStripButton_save.PerformClick()
        ' The saved crossing holds 1 in both column 6 and column 7.
        Assert.Equal(New Object() {1, 1}, New Object() {form.DataSet1.Tables(1).Rows(0)(6), form.DataSet1.Tables(1).Rows(0)(7)})
        form.CheckBox_pedes_all_time.Checked = False
        Assert.True(form.NumericUpDown_pedes_phase.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub ConflictIsSavedAndLoadedFromItsLists()
        Dim form As main = Example()
        Dim row As DataRow = form.DataSet1.Tables(2).Rows(0)
        ' From column 2 on, the conflict row built by Example's three list picks holds 1, 1, 2, 1,
        ' 1 and then four zeros.
        Assert.Equal(New Object() {1, 1, 2, 1, 1, 0, 0, 0, 0}, row.ItemArray.Skip(2).ToArray())
        ' Going to step 1 and back to step 3 reloads the conflict into its lists, whose texts join
        ' code, name and group with underscores.
        Raise(form.step_image_1, "OnClick", EventArgs.Empty)
        Raise(form.step_image_3, "OnClick", EventArgs.Empty)
        Assert.Equal("1_Север_1_Налево", form.ListBox_without_1.Text)
        Assert.Equal("2_Юг_1_Налево+Прямо+Направо", form.ListBox_without_2.Text)
        Assert.Equal("1_Переход 1", form.ListBox_without_2_1.Text)
        ' Nothing was picked in the third list, so its text stays empty.
        Assert.Equal("", form.ListBox_without_3.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub DeletingAnApproachShowsTheRestAndAnEmptyListLocksTheEditor()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        form.create_leg.PerformClick()
        ' Deleting the second approach leaves the first with its name, and currentleg moves back
        ' to it.
        form.delete_leg.PerformClick()
        Assert.Equal(1L, countlegs)
        Assert.Equal("Подход 1", form.DataSet1.Tables(0).Rows(0)(1))
        Assert.Equal(1L, currentleg)
        ' Deleting the last approach empties the table and disables the editor panel.
        form.delete_leg.PerformClick()
        Assert.Equal(0, form.DataSet1.Tables(0).Rows.Count)
        Assert.False(form.SplitContainer1.Panel2.Enabled)
        ' A further delete on the empty list leaves countlegs at 0.
        form.delete_leg.PerformClick()
        Assert.Equal(0L, countlegs)
        form.Close()
    End Sub
End Class
