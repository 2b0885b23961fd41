' Both handlers move the form between steps of a step-by-step layout. Each one records the step in
' step_number and shows the matching grid. It refills the shared ListBox_legs from one table of
' DataSet1 and reselects the current entry when one is set. It then highlights the step's image,
' shows the matching status strip item and hides the panels of other steps. The counters countlegs
' and countpedes and the selections currentleg and currentpedes come from elsewhere in the class
' and decide which controls are enabled.
Partial Public Class main
    Inherits System.Windows.Forms.Form

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click

        Me.Close()
    End Sub


    Private Sub step_image_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles step_image_1.Click

        step_number = 1

        DataGridView_list_legs.Visible = True
        DataGridView_list_pedes.Visible = False
        DataGridView_list_without.Visible = False

        ' With no legs, the list is emptied and the right pane disabled.
        If countlegs = 0 Then

            ListBox_legs.Items.Clear()
            SplitContainer1.Panel2.Enabled = False

        Else

            ListBox_legs.Items.Clear()
            ' Column index 1 holds each row's display name, so the list follows the table's row
            ' order.
            Dim table As DataTable = Me.DataSet1.Tables(0)

            Dim namelegs As String
            For Each row As DataRow In table.Rows
                namelegs = CStr(row.Item(1))
                ListBox_legs.Items.Add(namelegs)
            Next

            If countlegs <> 0 Then choose_leg()

            If currentleg <> 0 Then

                SplitContainer1.Panel2.Enabled = True
                Dim found() As DataRow
                ' For currentleg 3 the filter is "Column1 =3"; a matching row must exist, or
                ' found(0) throws.
                found = Me.DataSet1.Tables(0).Select("Column1 =" & currentleg)
                ListBox_legs.SelectedItem = found(0).Item(1)

            End If


            ' Whenever legs exist, the right pane ends up enabled, whether or not a leg is
            ' current.
            SplitContainer1.Panel2.Enabled = True

        End If

        ' A white background marks the active step's image.
        step_image_1_h.BackColor = Color.White
        step_image_2_h.BackColor = Color.Transparent
        step_image_3_h.BackColor = Color.Transparent
        step_image_4_h.BackColor = Color.Transparent

        ' The visible status item index is the step number minus one.
        StatusStrip1.Items(0).Visible = True
        StatusStrip1.Items(1).Visible = False
        StatusStrip1.Items(2).Visible = False
        StatusStrip1.Items(3).Visible = False

        Panel_pedes.Visible = False
        Panel_without_conflict.Visible = False
        Panel_timing.Visible = False

        Refresh()

    End Sub


    Private Sub step_image_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles step_image_2.Click

        step_number = 2

        DataGridView_list_legs.Visible = False
        DataGridView_list_pedes.Visible = True
        DataGridView_list_without.Visible = False

        If countpedes = 0 Then

            ListBox_legs.Items.Clear()
            Panel_pedes.Enabled = False

        Else
            ' Pedestrian editing is enabled only while an entry is selected.
            If currentpedes <> 0 Then

                Panel_pedes.Enabled = True

            Else
                Panel_pedes.Enabled = False

            End If


            ' The same ListBox now lists the names from table 1.
            ListBox_legs.Items.Clear()
            Dim table As DataTable = Me.DataSet1.Tables(1)

            Dim namelegs As String
            For Each row As DataRow In table.Rows
                namelegs = CStr(row.Item(1))
                ListBox_legs.Items.Add(namelegs)
            Next

            If currentpedes <> 0 Then

                Dim found() As DataRow
                ' This is the same lookup as in step 1, but keyed on table 1's "count" column.
                found = Me.DataSet1.Tables(1).Select("count =" & currentpedes)
                ListBox_legs.SelectedItem = found(0).Item(1)

            End If

        End If
        Panel_pedes.Visible = True

        ' Unlike step 1, the right pane is enabled even when countpedes is 0.
        SplitContainer1.Panel2.Enabled = True

        step_image_4_h.BackColor = Color.Transparent
        step_image_3_h.BackColor = Color.Transparent
        step_image_2_h.BackColor = Color.White
        step_image_1_h.BackColor = Color.Transparent

        StatusStrip1.Items(1).Visible = True
        StatusStrip1.Items(0).Visible = False
        StatusStrip1.Items(2).Visible = False
        StatusStrip1.Items(3).Visible = False

        Panel_without_conflict.Visible = False
        Panel_timing.Visible = False

        Refresh()

    End Sub


End Class
