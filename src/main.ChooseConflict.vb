' Loads one conflict record, picked by the current row of DataGridView_list_without, into the
' editing controls of GroupBox_without. Each row in table 2 of DataSet1 is a conflict. It points
' to up to three entries of table 0 by their column1 key plus a sub-index from 1 to 3, up to two
' crossings of table 1 by their count key, and an arrow flag. The list boxes are filled with every
' choosable label only while currentwithout is 0. The conflict's choices are then shown by setting
' each box's Text to a label built in the same form. countwithout and currentwithout are form
' state shared with other code, and every entry label ends with the result of group.
Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once when countwithout is 0, so with no conflicts the controls keep whatever they
    ''' showed.
    ''' </summary>
    Public Sub choose_without()
        ' No current grid row jumps to err. Any later error, such as no matching row or a null
        ' field, jumps to bad_row and is reported; the screen stays as far as it got.
        On Error GoTo err
        If countwithout = 0 Then

            Exit Sub
        End If
        Dim conflict() As System.Data.DataRow
        Dim found() As System.Data.DataRow
        Dim row As System.Data.DataRow
        ' The lists are built only while currentwithout is 0. The method then sets it to the
        ' chosen conflict's key, so later calls reuse the filled lists unless that key is 0.
        If currentwithout = 0 Then
            ListBox_without_1.Items.Clear()
            ' The blank first item is what setting Text to "" below selects, showing an empty
            ' choice.
            ListBox_without_1.Items.Add("")
            ListBox_without_2.Items.Clear()
            ListBox_without_2.Items.Add("")

            ListBox_without_2_1.Items.Clear()
            ListBox_without_2_1.Items.Add("")
            ListBox_without_3.Items.Clear()
            ListBox_without_3.Items.Add("")
            ListBox_without_3_1.Items.Clear()
            ListBox_without_3_1.Items.Add("")
            For Each row In DataSet1.Tables(0).Rows
                ' row(2) is how many sub-entries the row offers, and sub-entry 1, 2 or 3 takes its
                ' group field from column 42, 46 or 50. Any other count adds nothing for that row.
                Select Case row(2)
                    Case 1
                        ' For example, code 2 and name "K1" give "2_K1_1_" followed by the group
                        ' text.
                        ListBox_without_1.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_2.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_3.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                    Case 2
                        ListBox_without_1.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_1.Items.Add(row(0) & "_" & row(1) & "_2_" & group(row(46)))
                        ListBox_without_2.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_2.Items.Add(row(0) & "_" & row(1) & "_2_" & group(row(46)))
                        ListBox_without_3.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_3.Items.Add(row(0) & "_" & row(1) & "_2_" & group(row(46)))
                    Case 3
                        ListBox_without_1.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_1.Items.Add(row(0) & "_" & row(1) & "_2_" & group(row(46)))
                        ListBox_without_1.Items.Add(row(0) & "_" & row(1) & "_3_" & group(row(50)))
                        ListBox_without_2.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_2.Items.Add(row(0) & "_" & row(1) & "_2_" & group(row(46)))
                        ListBox_without_2.Items.Add(row(0) & "_" & row(1) & "_3_" & group(row(50)))
                        ListBox_without_3.Items.Add(row(0) & "_" & row(1) & "_1_" & group(row(42)))
                        ListBox_without_3.Items.Add(row(0) & "_" & row(1) & "_2_" & group(row(46)))
                        ListBox_without_3.Items.Add(row(0) & "_" & row(1) & "_3_" & group(row(50)))
                End Select
            Next
            ' Crossings from table 1 are offered only in the second and third boxes, labelled
            ' code_name.
            For Each row In DataSet1.Tables(1).Rows
                ListBox_without_2_1.Items.Add(row(0) & "_" & row(1))

                ListBox_without_3_1.Items.Add(row(0) & "_" & row(1))


            Next


        End If
        GroupBox_without.Enabled = True
        ' The grid's row index is used directly as an index into table 2's rows, so this relies on
        ' the grid listing that table in the same order.
        currentwithout = DataSet1.Tables(2).Rows(DataGridView_list_without.CurrentRow.Index).Item(0)
        On Error GoTo bad_row
        ' The filter is built by concatenation, so key 5 gives "count =5".
        conflict = DataSet1.Tables(2).Select("count =" & currentwithout)
        TextBox_name_without.Text = conflict(0).Item(1)
        found = DataSet1.Tables(0).Select("column1 =" & conflict(0).Item(2))
        ' Item(3) picks the first entry's sub-index. The label built here is selected only if it
        ' equals a list item exactly. Any value outside 0 to 3 leaves the previous selection in
        ' place.
        Select Case conflict(0).Item(3)
            Case 1
                ListBox_without_1.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_1_" & group(found(0).Item(42))

            Case 2
                ListBox_without_1.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_2_" & group(found(0).Item(46))
            Case 3
                ListBox_without_1.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_3_" & group(found(0).Item(50))
            Case 0
                ListBox_without_1.Text = ""

        End Select
        ' Second entry: key in Item(4), sub-index in Item(5), with its crossing key in Item(6).
        found = DataSet1.Tables(0).Select("column1 =" & conflict(0).Item(4))
        Select Case conflict(0).Item(5)
            Case 1
                ListBox_without_2.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_1_" & group(found(0).Item(42))

            Case 2
                ListBox_without_2.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_2_" & group(found(0).Item(46))
            Case 3
                ListBox_without_2.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_3_" & group(found(0).Item(50))
            Case 0
                ListBox_without_2.Text = ""

        End Select
        ' 0 means no crossing; otherwise it is the "count" key in table 1.
        If conflict(0).Item(6) <> 0 Then
            found = DataSet1.Tables(1).Select("count =" & conflict(0).Item(6))
            ListBox_without_2_1.Text = found(0).Item(0) & "_" & found(0).Item(1)
        Else
            ListBox_without_2_1.Text = ""
        End If
        ' Any nonzero flag checks the box.
        If conflict(0).Item(7) = 0 Then
            CheckBox_arrow.Checked = False
        Else
            CheckBox_arrow.Checked = True
        End If
        ' Third entry: key in Item(8), sub-index in Item(9), with its crossing key in Item(10).
        found = DataSet1.Tables(0).Select("column1 =" & conflict(0).Item(8))
        Select Case conflict(0).Item(9)
            Case 1
                ListBox_without_3.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_1_" & group(found(0).Item(42))

            Case 2
                ListBox_without_3.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_2_" & group(found(0).Item(46))
            Case 3
                ListBox_without_3.Text = found(0).Item(0) & "_" & found(0).Item(1) & "_3_" & group(found(0).Item(50))
            Case 0
                ListBox_without_3.Text = ""

        End Select
        If conflict(0).Item(10) <> 0 Then
            found = DataSet1.Tables(1).Select("count =" & conflict(0).Item(10))
            ListBox_without_3_1.Text = found(0).Item(0) & "_" & found(0).Item(1)
        Else
            ListBox_without_3_1.Text = ""
        End If
        ' A first-entry key of 0 blanks all five boxes last, overriding what the steps above
        ' selected. The name and arrow box keep what was set.
        If conflict(0).Item(2) = 0 Then
            ListBox_without_1.Text = ""
            ListBox_without_2.Text = ""
            ListBox_without_2_1.Text = ""
            ListBox_without_3.Text = ""
            ListBox_without_3_1.Text = ""
        End If
' Normal completion and the no-current-row case both leave here without a message.
err:    Exit Sub
bad_row:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Sub
End Class
