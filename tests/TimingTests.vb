' Step 4: signal groups, timing and the delay and level of service calculation.
Public Class TimingTests
    ''' <summary>
    ''' Collects one column of the signal-group table in row order, so that a whole column can be
    ''' compared at once.
    ''' </summary>
    Private Function Column(ByVal form As main, ByVal index As Integer) As Object()
        Return form.DataSet1.Tables(3).Rows.Cast(Of DataRow)().Select(Function(row) row(index)).ToArray()
    End Function

    <Fact>
    Public Sub StepFourListsEveryLaneGroupThenTheCrossings()
        Dim form As main = Example()
        ' Clicking the step 4 image builds one row per lane group of each approach and then one
        ' per crossing, marked "авт" or "пеш" in column 1.
        Raise(form.step_image_4, "OnClick", EventArgs.Empty)
        Assert.True(form.Panel_timing.Visible)
        Assert.True(form.StatusStrip1.Items(3).Visible)
        Assert.Equal("60", form.TextBox_cycle_length.Text)
        Assert.Equal(New Object() {"авт", "авт", "авт", "пеш"}, Column(form, 1))
        Assert.Equal(New Object() {"Север", "Север", "Юг", "Переход 1"}, Column(form, 2))
        Assert.Equal(New Object() {"Налево", "Прямо+Направо", "Налево+Прямо+Направо", ""}, Column(form, 3))
        Dim north As DataRow = form.DataSet1.Tables(3).Rows(0)
        ' Codes of the opposing group and the crossing from the conflict, lanes, volumes, V/PHF.
        Assert.Equal(New Object() {2, 1, 1, 1, 1, 100, 300, 0}, New Object() {north(12), north(13), north(14), north(15), north(16), north(17), north(18), north(19)})
        ' Column 28 holds V: 100/0,9 = 111 for Север's left turns, and 120 for the crossing.
        Assert.Equal(111, north(28))
        ' Columns 20 to 25 hold the factors, which are 1 for Север's left group as entered.
        Assert.Equal(New Object() {1D, 1D, 1D, 1D, 1D, 1D}, north.ItemArray.Skip(20).Take(6).ToArray())
        Assert.Equal(120, form.DataSet1.Tables(3).Rows(3)(28))
        Assert.Equal(2, form.DataSet1.Tables(3).Rows(3)(15))
        ' Columns 6 to 8 are the marks ge takes (green end, green start, amber); before any phase
        ' allocation they sit at 60, 60 and 0.
        Assert.Equal(New Object() {60, 60, 0}, north.ItemArray.Skip(6).Take(3).ToArray())
        form.Close()
    End Sub

    <Fact>
    Public Sub RebuildKeepsTheTimingOfGroupsThatStay()
        Dim form As main = Example()
        Phases(form)
        Raise(form.step_image_1, "OnClick", EventArgs.Empty)
        form.DataGridView_list_legs.CurrentCell = form.DataGridView_list_legs.Rows(1).Cells(0)
        ' Renaming Юг makes its lane group count as new on rebuild.
        form.TextBox_name_leg.Text = "Запад"
        form.ToolStripButton_save.PerformClick()
        Raise(form.step_image_4, "OnClick", EventArgs.Empty)
        ' Only the renamed approach's group returns to 60; Север's groups and the crossing keep
        ' their 26 and 56.
        Assert.Equal(New Object() {26, 26, 60, 56}, Column(form, 6))
        Assert.Equal(New Object() {60, 60, 60, 30}, Column(form, 7))
        form.Close()
    End Sub

    <Fact>
    Public Sub StaticFactorsFollowWidthGradeParkingBusesAndCbd()
        Dim form As main = Start()
        form.create_leg.PerformClick()
        form.TextBox_Intens_th.Text = "300"
        form.TextBox_Lane_width_1.Text = "3,3"
        form.NumericUpDown_grade.Value = 4
        form.NumericUpDown_lanes_all.Value = 2
        form.TextBox_Parking_1.Text = "20"
        form.TextBox_Pbulic_1.Text = "50"
        form.CheckBox_CBD.Checked = True
        form.ToolStripButton_save.PerformClick()
        Raise(form.step_image_4, "OnClick", EventArgs.Empty)
        Dim row As DataRow = form.DataSet1.Tables(3).Rows(0)
        ' Width 3,3: 1 + (3,3 − 3,6)/9 = 0,9667.
        Assert.Equal(0.9667D, Math.Round(row(20), 4))
        ' Grade 4: 1 − 4/200 = 0,98.
        Assert.Equal(0.98D, row(21))
        ' Parking 20 on 2 lanes: (2 − 0,1 − 18·20/3600)/2 = 0,9.
        Assert.Equal(0.9D, Math.Round(row(22), 4))
        ' Buses 50 on 2 lanes: (2 − 14,4·50/3600)/2 = 0,9.
        Assert.Equal(0.9D, Math.Round(row(23), 4))
        ' With the CBD box ticked, column 24 is 0,9.
        Assert.Equal(0.9D, row(24))
        form.Close()
    End Sub

    <Fact>
    Public Sub PhasesOfThirtyAndThirtyPlaceGreenAmberAndRed()
        Dim form As main = Example()
        Phases(form)
        ' Phase 1 gives the vehicle groups green from 60 to 26 with amber to 30; phase 2 gives the
        ' crossing green from 30 to 56.
        Assert.Equal(New Object() {26, 26, 26, 56}, Column(form, 6))
        Assert.Equal(New Object() {60, 60, 60, 30}, Column(form, 7))
        Assert.Equal(New Object() {4, 4, 4, 4}, Column(form, 8))
        ' Phases whose sum is not the cycle are refused and leave the stored ones as they were.
        Answer = Sub(open As Form)
                     Dim dialog As phase_allocation = open
                     dialog.Text1.Text = "40"
                     ' A first phase of 40 no longer sums with the second to the 60 s cycle, so OK
                     ' is refused and Button2 closes the dialog.
                     open.BeginInvoke(Sub()
                                          dialog.Button1.PerformClick()
                                          dialog.Button2.PerformClick()
                                      End Sub)
                 End Sub
        form.ToolStripButton_Phases_allocation.PerformClick()
        Assert.Equal("Ошибка!", Shown.Last())
        ' phase_1 keeps the 30 from Phases.
        Assert.Equal(30, phase_1)
        form.Close()
    End Sub

    <Fact>
    Public Sub GreenAndShiftsMoveTheSelectedGroupAndRejectedEditsStay()
        Dim form As main = Example()
        Phases(form)
        form.DataGridView4.CurrentCell = form.DataGridView4.Rows(1).Cells(0)
        ' The toolbar button and then the menu item each add 1 s to the selected through group's
        ' green end: 26 becomes 28.
        form.ToolStripButton_plus_g.PerformClick()
        form.УвеличениеЗеленогоВремениНа1СToolStripMenuItem.PerformClick()
        Assert.Equal(New Object() {26, 28, 26, 56}, Column(form, 6))
        form.ToolStripButton_minus_g.PerformClick()
        Assert.Equal(27, form.DataSet1.Tables(3).Rows(1)(6))
        time_step = 5
        ' With a step of 5, both marks move right: 27 becomes 32, and 60 becomes 65, which wraps
        ' to 5; amber stays 4.
        form.ToolStripButton_right_all.PerformClick()
        Assert.Equal(New Object() {32, 5, 4}, form.DataSet1.Tables(3).Rows(1).ItemArray.Skip(6).Take(3).ToArray())
        ' The left shift moves both marks back by the current step of 5, to 27 and 60.
        form.СместитьВлевоНа1СToolStripMenuItem.PerformClick()
        Assert.Equal(New Object() {27, 60}, form.DataSet1.Tables(3).Rows(1).ItemArray.Skip(6).Take(2).ToArray())
        ' Green up to 57 would put the start of red (60) inside the amber of 57..61: rejected.
        time_step = 30
        form.ToolStripButton_plus_g.PerformClick()
        ' Columns 9 to 11 repeat the marks 27, 60 and 4 after the refused change.
        Assert.Equal(New Object() {27, 60, 4, 27, 60, 4}, form.DataSet1.Tables(3).Rows(1).ItemArray.Skip(6).Take(6).ToArray())
        form.Close()
    End Sub

    <Fact>
    Public Sub StepAndCycleAreReadOnEnter()
        Dim form As main = Example()
        Phases(form)
        form.ToolStripComboBox_step.Text = "5"
        ' The step is read when Enter is released in the combo box.
        Raise(form.ToolStripComboBox_step, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal(5, time_step)
        ' A non-numeric cycle is refused with "Ошибка", and Cycle keeps 60.
        form.TextBox_cycle_length.Text = "пять"
        PressEnter(form.TextBox_cycle_length)
        Assert.Equal(60, Cycle)
        Assert.Equal("Ошибка", Shown.Last())
        form.TextBox_cycle_length.Text = "50"
        PressEnter(form.TextBox_cycle_length)
        Assert.Equal(50, Cycle)
        ' Red that started at the old cycle end now starts at 50; the crossing's green ends there.
        Assert.Equal(New Object() {50, 50, 50, 30}, Column(form, 7))
        Assert.Equal(New Object() {26, 26, 26, 50}, Column(form, 6))
        form.Close()
    End Sub

    <Fact>
    Public Sub LosWorksOneGroupThroughAsByHand()
        Dim form As main = Example()
        Phases(form)
        form.LOS_ToolStripButton.PerformClick()
        ' LOS sets calculated to 1.
        Assert.Equal(1, calculated)
        ' Юг: V = 450/0,9 = 500, fl = 1/(1 + 0,05*50/450), S = 1900*0,9945 = 1890, ge = 26,
        ' c = 1890*26/60 = 819, X = 0,6105, d1 = 30*(34/60)^2/(1 - 0,6105*26/60) = 13,10,
        ' d2 = 900*(X - 1 + sqrt((X - 1)^2 + 4X/819)) = 3,43, PF = 1 for AT 3.
        Dim south As DataRow = form.DataSet1.Tables(3).Rows(2)
        ' Columns 27, 28, 29 and 31 are S, V, ge and c; column 32 is X = 500/819.
        Assert.Equal(New Object() {1890, 500, 26, 819}, New Object() {south(27), south(28), south(29), south(31)})
        Assert.Equal(0.6105D, Math.Round(south(32), 4))
        Assert.Equal(0.9945D, Math.Round(south(39), 4))
        ' Total delay 16,53 = 13,10 × PF 1 + 3,43, which is LOS B because it is above 10 and no
        ' more than 20.
        Assert.Equal(New Object() {13.1D, 3.43D, 1D, 16.53D, "B"}, New Object() {south(34), south(35), south(36), south(4), south(5)})
        ' The crossing: dp(56, 30, 4) and gmin = 3,2 + 10/1,2 + 0,27*120*60/3600 = 12,07 up to 13.
        Dim crossing As DataRow = form.DataSet1.Tables(3).Rows(3)
        Assert.Equal(New Object() {9.63D, "A", "gmin = 13"}, New Object() {crossing(4), crossing(5), crossing(3)})
        form.Close()
    End Sub

    <Fact>
    Public Sub LosAveragesEachApproachAndTheIntersectionByVolume()
        Dim form As main = Example()
        Phases(form)
        form.РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem.PerformClick()
        Dim rows = form.DataSet1.Tables(3).Rows
        ' An approach's delay is the volume-weighted mean of its groups' delays, written to each
        ' of its rows in column 37.
        Dim north As Decimal = (rows(0)(4) * rows(0)(28) + rows(1)(4) * rows(1)(28)) / (rows(0)(28) + rows(1)(28))
        Assert.Equal(New Object() {north, north, rows(2)(4)}, Column(form, 37).Take(3).ToArray())
        Assert.Equal(New Object() {"B", "B", "B", ""}, Column(form, 38))
        ' The intersection delay weights each approach delay by its vehicle volume; the crossing
        ' row gets no approach LOS.
        Dim all As Decimal = (north * (rows(0)(28) + rows(1)(28)) + rows(2)(4) * rows(2)(28)) / (rows(0)(28) + rows(1)(28) + rows(2)(28))
        Assert.Equal(Math.Round(all, 2), Math.Round(d_all, 2))
        ' The delay box shows d_all rounded to two decimals.
        Assert.Equal(Math.Round(all, 2).ToString(), form.TextBox_d.Text)
        Assert.Equal("B", form.TextBox_LOS.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ShorterPeriodChangesTheRandomDelay()
        Dim form As main = Example()
        Phases(form)
        form.LOS_ToolStripButton.PerformClick()
        ' Keeps Юг's random delay at T = 1 to compare it after the change.
        Dim d2 As Decimal = form.DataSet1.Tables(3).Rows(2)(35)
        ' Menu_T_15 sets T to 0,25 and leaves only the fourth period item checked.
        form.Menu_T_15.PerformClick()
        Assert.Equal(0.25D, T)
        Assert.Equal(New Boolean() {False, False, False, True, False}, form.Menu_oebserv_T.DropDownItems.Cast(Of ToolStripMenuItem)().Select(Function(item) item.Checked).ToArray())
        form.LOS_ToolStripButton.PerformClick()
        ' After recalculation, column 35 equals d2 of the same X and c under the new T.
        Assert.Equal(Module1.d2(form.DataSet1.Tables(3).Rows(2)(32), 819), form.DataSet1.Tables(3).Rows(2)(35))
        Assert.NotEqual(d2, form.DataSet1.Tables(3).Rows(2)(35))
        form.Close()
    End Sub

    <Fact>
    Public Sub ProtectedArrowUsesTheUnopposedLeftTurnFactor()
        Dim form As main = Example()
        Raise(form.step_image_3, "OnClick", EventArgs.Empty)
        ' Ticking the arrow on Example's conflict and saving gives Север's left group the
        ' unopposed left-turn factor.
        form.CheckBox_arrow.Checked = True
        form.ToolStripButton_save.PerformClick()
        Phases(form)
        form.LOS_ToolStripButton.PerformClick()
        ' 0,95 is the value flt0 gives for a group of type 1.
        Assert.Equal(0.95D, form.DataSet1.Tables(3).Rows(0)(39))
        form.Close()
    End Sub
End Class
