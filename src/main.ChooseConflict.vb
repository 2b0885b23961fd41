Partial Public Class main
    Inherits System.Windows.Forms.Form

    Public Sub choose_without()
        ' No current grid row jumps to L0. Any later error, such as no matching row or a null
        ' field, jumps to bad_row and is reported; the screen stays as far as it got.
        On Error GoTo L0
        ' Nothing is loaded or shown when there are no entries.
        If countwithout = 0 Then

            Exit Sub
        End If
        Dim row1() As System.Data.DataRow
        Dim row2() As System.Data.DataRow
        Dim row3 As System.Data.DataRow
        Dim dataTable As DataTable
        Dim column As Object
        If currentwithout = 0 Then
            dataTable = DataSet1.Tables(0)
            ListBox_without_1.Items.Clear()
            ' A blank first item lets Text = "" pick an empty choice.
            ListBox_without_1.Items.Add("")
            ListBox_without_2.Items.Clear()
            ListBox_without_2.Items.Add("")

            ListBox_without_2_1.Items.Clear()
            ListBox_without_2_1.Items.Add("")
            ListBox_without_3.Items.Clear()
            ListBox_without_3.Items.Add("")
            ListBox_without_3_1.Items.Clear()
            ListBox_without_3_1.Items.Add("")
            For Each row3 In dataTable.Rows
                ' Column 2 gives how many groups the row has (1 to 3); each group's value sits
                ' four columns apart, at 42, 46 and 50. Any other count adds no items.
                Select Case row3(2)
                    Case 1
                        ' For example, row values "K1" and 2 give "K1_2_1_" followed by the group
                        ' text.
                        ListBox_without_1.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_2.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_3.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                    Case 2
                        ListBox_without_1.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_1.Items.Add(row3(0) & "_" & row3(1) & "_2_" & group(row3(46)))
                        ListBox_without_2.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_2.Items.Add(row3(0) & "_" & row3(1) & "_2_" & group(row3(46)))
                        ListBox_without_3.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_3.Items.Add(row3(0) & "_" & row3(1) & "_2_" & group(row3(46)))
                    Case 3
                        ListBox_without_1.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_1.Items.Add(row3(0) & "_" & row3(1) & "_2_" & group(row3(46)))
                        ListBox_without_1.Items.Add(row3(0) & "_" & row3(1) & "_3_" & group(row3(50)))
                        ListBox_without_2.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_2.Items.Add(row3(0) & "_" & row3(1) & "_2_" & group(row3(46)))
                        ListBox_without_2.Items.Add(row3(0) & "_" & row3(1) & "_3_" & group(row3(50)))
                        ListBox_without_3.Items.Add(row3(0) & "_" & row3(1) & "_1_" & group(row3(42)))
                        ListBox_without_3.Items.Add(row3(0) & "_" & row3(1) & "_2_" & group(row3(46)))
                        ListBox_without_3.Items.Add(row3(0) & "_" & row3(1) & "_3_" & group(row3(50)))
                End Select
            Next
            dataTable = DataSet1.Tables(1)
            For Each row3 In dataTable.Rows
                ListBox_without_2_1.Items.Add(row3(0) & "_" & row3(1))

                ListBox_without_3_1.Items.Add(row3(0) & "_" & row3(1))


            Next


        End If
        GroupBox_without.Enabled = True
        ' This assumes the grid rows are in the same order as the rows of table 2.
        currentwithout = DataSet1.Tables(2).Rows(DataGridView_list_without.CurrentRow.Index).Item(0)
        On Error GoTo bad_row
        row1 = DataSet1.Tables(2).Select("count =" & currentwithout)
        TextBox_name_without.Text = row1(0).Item(1)
        row2 = DataSet1.Tables(0).Select("column1 =" & row1(0).Item(2))
        ' Column 3 picks which of the row's three groups is chosen; 0 means none.
        column = row1(0).Item(3)
        Select Case column
            Case 1
                ' Setting Text selects the item with exactly this text, so the string must be
                ' built the same way as in the fill loop above.
                ListBox_without_1.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_1_" & group(row2(0).Item(42))

            Case 2
                ListBox_without_1.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_2_" & group(row2(0).Item(46))
            Case 3
                ListBox_without_1.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_3_" & group(row2(0).Item(50))
            Case 0
                ListBox_without_1.Text = ""

        End Select
        row2 = DataSet1.Tables(0).Select("column1 =" & row1(0).Item(4))
        column = row1(0).Item(5)
        Select Case column
            Case 1
                ListBox_without_2.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_1_" & group(row2(0).Item(42))

            Case 2
                ListBox_without_2.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_2_" & group(row2(0).Item(46))
            Case 3
                ListBox_without_2.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_3_" & group(row2(0).Item(50))
            Case 0
                ListBox_without_2.Text = ""

        End Select
        ' 0 means no detector; otherwise it is the "count" key in table 1.
        If row1(0).Item(6) <> 0 Then
            row2 = DataSet1.Tables(1).Select("count =" & row1(0).Item(6))
            ListBox_without_2_1.Text = row2(0).Item(0) & "_" & row2(0).Item(1)
        Else
            ListBox_without_2_1.Text = ""
        End If
        ' Any nonzero value checks the arrow box.
        If row1(0).Item(7) = 0 Then
            CheckBox_arrow.Checked = False
        Else
            CheckBox_arrow.Checked = True
        End If
        row2 = DataSet1.Tables(0).Select("column1 =" & row1(0).Item(8))
        column = row1(0).Item(9)
        Select Case column
            Case 1
                ListBox_without_3.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_1_" & group(row2(0).Item(42))

            Case 2
                ListBox_without_3.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_2_" & group(row2(0).Item(46))
            Case 3
                ListBox_without_3.Text = row2(0).Item(0) & "_" & row2(0).Item(1) & "_3_" & group(row2(0).Item(50))
            Case 0
                ListBox_without_3.Text = ""

        End Select
        If row1(0).Item(10) <> 0 Then
            row2 = DataSet1.Tables(1).Select("count =" & row1(0).Item(10))
            ListBox_without_3_1.Text = row2(0).Item(0) & "_" & row2(0).Item(1)
        Else
            ListBox_without_3_1.Text = ""
        End If
        ' This runs last, so a zero in column 2 blanks every list, even ones set above.
        If row1(0).Item(2) = 0 Then
            ListBox_without_1.Text = ""
            ListBox_without_2.Text = ""
            ListBox_without_2_1.Text = ""
            ListBox_without_3.Text = ""
            ListBox_without_3_1.Text = ""
        End If
L0:     Exit Sub
bad_row:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Sub
End Class
