''' <summary>
''' Lets the user split a signal cycle into eight phase durations and turns them into green, yellow
''' and red timings kept in shared variables outside this form. The Load handler fills the eight
''' text boxes from phase_1..phase_8. Button1 parses, clamps and checks the values, stores them,
''' derives g, y and r for each phase, sets counted_phases to 1 and closes the form. Button2 closes
''' the form without changing any shared value. A rejected or unparsable entry leaves the form open,
''' and nothing derived from it is stored.
''' </summary>
Public Class phase_allocation
    ''' <summary>
    ''' Cancel path: phase_1..phase_8, g, y, r and counted_phases keep whatever they held before the
    ''' form opened.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        On Error GoTo Errors
        Dim p1, p2, p3, p4, p5, p6, p7, p8 As Integer
        ' Convert.ToInt32 throws on empty or non-integer text and jumps to Errors; each value is
        ' clamped to 0..Cycle. The phases are stored only once their sum is accepted.
        p1 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text1.Text)))
        p2 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text2.Text)))
        p3 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text3.Text)))
        p4 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text4.Text)))
        p5 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text5.Text)))
        p6 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text6.Text)))
        p7 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text7.Text)))
        p8 = Math.Max(0, Math.Min(Cycle, Convert.ToInt32(Text8.Text)))

        ' With Cycle = 60, the entries 30, 20, 10, 0, 0, 0, 0, 0 pass. Because of the clamping, a
        ' single entry of 70 becomes 60, so 70 with seven zeros also passes.
        If p1 + p2 + p3 + p4 + p5 + p6 + p7 + p8 <> Cycle Then
            MsgBox("Сумма фаз регулирования должна быть равна циклу регулирования!", MsgBoxStyle.Critical, "Ошибка!")
            Exit Sub
        End If
        phase_1 = p1 : phase_2 = p2 : phase_3 = p3 : phase_4 = p4 : phase_5 = p5 : phase_6 = p6 : phase_7 = p7 : phase_8 = p8

        ' Зелёные сигналы (горящие)

        If phase_1 <> 0 Then
            If phase_1 - 4 > 1 Then
                g1 = phase_1 - 4
                y1 = 4
            Else
                g1 = phase_1
                y1 = 0
            End If
        Else
            g1 = Cycle
            r1 = Cycle
            y1 = 0
        End If

        If phase_2 <> 0 Then
            If phase_2 - 4 > 1 Then
                g2 = phase_2 - 4
                y2 = 4
            Else
                g2 = phase_2
                y2 = 0
            End If
        Else
            g2 = Cycle
            r2 = Cycle
            y2 = 0
        End If

        If phase_3 <> 0 Then
            If phase_3 - 4 > 1 Then
                g3 = phase_3 - 4
                y3 = 4
            Else
                g3 = phase_3
                y3 = 0
            End If
        Else
            g3 = Cycle
            r3 = Cycle
            y3 = 0
        End If

        If phase_4 <> 0 Then
            If phase_4 - 4 > 1 Then
                g4 = phase_4 - 4
                y4 = 4
            Else
                g4 = phase_4
                y4 = 0
            End If
        Else
            g4 = Cycle
            r4 = Cycle
            y4 = 0
        End If

        If phase_5 <> 0 Then
            If phase_5 - 4 > 1 Then
                g5 = phase_5 - 4
                y5 = 4
            Else
                g5 = phase_5
                y5 = 0
            End If
        Else
            g5 = Cycle
            r5 = Cycle
            y5 = 0
        End If

        If phase_6 <> 0 Then
            If phase_6 - 4 > 1 Then
                g6 = phase_6 - 4
                y6 = 4
            Else
                g6 = phase_6
                y6 = 0
            End If
        Else
            g6 = Cycle
            r6 = Cycle
            y6 = 0
        End If

        If phase_7 <> 0 Then
            If phase_7 - 4 > 1 Then
                g7 = phase_7 - 4
                y7 = 4
            Else
                g7 = phase_7
                y7 = 0
            End If
        Else
            g7 = Cycle
            r7 = Cycle
            y7 = 0
        End If

        If phase_8 <> 0 Then
            If phase_8 - 4 > 1 Then
                g8 = phase_8 - 4
                y8 = 4
            Else
                g8 = phase_8
                y8 = 0
            End If
        Else
            g8 = Cycle
            r8 = Cycle
            y8 = 0
        End If

        ' Красные сигналы (горящие)

        r1 = Cycle
        ' r2..r8 become the time at which each phase starts, as the sum of the phases before it.
        ' With 30, 20, 10 these are r2 = 30 and r3 = 50. This overwrites the r = Cycle that the
        ' zero branches set above. r1 is Cycle, not 0.
        r2 = phase_1
        r3 = phase_1 + phase_2
        r4 = phase_1 + phase_2 + phase_3
        r5 = phase_1 + phase_2 + phase_3 + phase_4
        r6 = phase_1 + phase_2 + phase_3 + phase_4 + phase_5
        r7 = phase_1 + phase_2 + phase_3 + phase_4 + phase_5 + phase_6
        r8 = phase_1 + phase_2 + phase_3 + phase_4 + phase_5 + phase_6 + phase_7

        ' Полные сигналы для зелёных и красных

        g2 = g2 + r2
        ' Together with g2 on the line above, each green length becomes the time its green ends:
        ' g3 = 6 + 50 = 56. g1 needs no shift because phase 1 starts at 0.
        g3 = g3 + r3
        g4 = g4 + r4
        g5 = g5 + r5
        g6 = g6 + r6
        g7 = g7 + r7
        g8 = g8 + r8

        ' Резкий отвал сигналов светофоров при длительности фазы = 0

        If phase_1 = 0 Then
            g1 = Cycle
            r1 = Cycle
            y1 = 0
        End If

        ' This block and the phase_1 block above restore g = r = Cycle and y = 0 for zero phases.
        ' Without them, the offset and shift steps would leave start and end times for phases that
        ' never run.
        If phase_2 = 0 Then
            g2 = Cycle
            r2 = Cycle
            y2 = 0
        End If

        If phase_3 = 0 Then
            g3 = Cycle
            r3 = Cycle
            y3 = 0
        End If

        If phase_4 = 0 Then
            g4 = Cycle
            r4 = Cycle
            y4 = 0
        End If

        If phase_5 = 0 Then
            g5 = Cycle
            r5 = Cycle
            y5 = 0
        End If

        If phase_6 = 0 Then
            g6 = Cycle
            r6 = Cycle
            y6 = 0
        End If

        If phase_7 = 0 Then
            g7 = Cycle
            r7 = Cycle
            y7 = 0
        End If

        If phase_8 = 0 Then
            g8 = Cycle
            r8 = Cycle
            y8 = 0
        End If

        ' Признак завершения расчёта фаз, если фаза = 0, то расчёт не ведётся, а текст дальнейшей выдачи надписи '
        ' отключается
        counted_phases = 1
        ' Closing the form only after counted_phases is set means a closed form with
        ' counted_phases = 1 always follows a complete calculation.
        Me.Close()
        Exit Sub

Errors:
        ' The dialog stays open and the stored phases keep their values.
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка!")

    End Sub

    ''' <summary>
    ''' Shows the last accepted phases, so reopening the form starts from the current split. The
    ''' Integer values are implicitly converted to text.
    ''' </summary>
    Private Sub phase_allocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text1.Text = phase_1
        Text2.Text = phase_2
        Text3.Text = phase_3
        Text4.Text = phase_4
        Text5.Text = phase_5
        Text6.Text = phase_6
        Text7.Text = phase_7
        Text8.Text = phase_8

    End Sub
End Class
