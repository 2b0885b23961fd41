''' <summary>
''' Holds shared state and formula helpers for a signalised-intersection calculation: public fields
''' keep the cycle length, lost time, analysis period, phase timings, counters and flags that other
''' code reads and writes, and the functions compute lane-group values from them. Lane groups are
''' coded 1 to 7 (left, through, right and their combinations). group and group_id convert between a
''' code and its Russian label, and lanes, group_V and group_S turn a code into a lane count, a
''' volume and a saturation flow. Signal times are seconds within the cycle, and a red end later
''' than the green end means the green wraps past the cycle boundary; ge, ge2, dp, g_X, Frt and
''' move_signal rely on that rule and on the current Cycle. PF, flt0, Frt and frt0 give adjustment
''' factors, and d1, d2, LOS and LOSp turn effective green, saturation degree and capacity into
''' delays and service letters.
''' </summary>
Module Module1
    Public acad_name As String
    Public group2 As String
    ''' <summary>
    ''' None of these functions read these fields, and g_X's parameters g1, r1, g2 and r2 hide four
    ''' of them inside that function.
    ''' </summary>
    Public g1, r1, y1, g2, r2, y2, g3, r3, y3, g4, r4, y4, g5, r5, y5, g6, r6, y6, g7, r7, y7, g8, r8, y8 As Integer
    Public phase_1, phase_2, phase_3, phase_4, phase_5, phase_6, phase_7, phase_8 As Integer
    Public gq_temp As Decimal = 0
    Public vo_temp As Integer = 0
    Public Cycle_check As Integer
    Public textbox_name As String
    Public acad As Integer = 0
    Public st, filename As String
    ''' <summary>
    ''' Seconds subtracted from every effective green in ge, dp and Frt, so raising it shortens each
    ''' green by the same amount.
    ''' </summary>
    Public Lost As Decimal = 4
    Public new_save As Integer = 0
    Public calculated As Integer = 0
    Public counted_phases As Integer = 0
    Public time_step As Integer = 1
    Public intens_detailed_button As Integer
    Public d_all As Decimal = 0
    Public LOS_all As String = ""
    ''' <summary>
    ''' Period used by d2 both as the 900·T multiplier and inside the c·T denominator.
    ''' </summary>
    Public T As Decimal = 1
    Public Cycle_changed As Integer = 0
    ''' <summary>
    ''' Cycle length that every wrap-around and delay formula below reads, so signal times are
    ''' expected to lie between 1 and Cycle.
    ''' </summary>
    Public Cycle As Integer = 60
    Public main_phases_amount As Integer = 0
    Public opened As Integer = 0
    Public step_number As Integer = 1
    Public countlegs As Long = 0
    Public currentleg As Long = 0
    Public countpedes As Long = 0
    Public currentpedes As Long = 0
    Public countwithout As Long = 0
    Public currentwithout As Long = 0
    Public countcycles As Long = 0
    Public currentcycle As Long = 0
    Public update_intens As Integer = 0
    Public fiz1 As Integer
    Public fiz2 As Integer
    Public fiz3 As Integer
    Public fiz4 As Integer
    Public fiz5 As Integer
    Public fiz6 As Integer
    Public fiz7 As Integer
    Public fiz8 As Integer
    Public fiz9 As Integer
    Public started As Integer

    ''' <summary>
    ''' Converts with the current culture, then swaps a comma decimal separator for a dot, so 12,5
    ''' becomes "12.5". If the culture already uses a dot, nothing splits and the text is returned
    ''' unchanged.
    ''' </summary>
    Public Function str_from_deci(ByVal deci As Decimal) As String
        Dim ch_s As String
        Dim strarr_s() As String
        Dim seperator() As Char = {","}
        ch_s = deci
        strarr_s = ch_s.Split(seperator)
        If strarr_s.Length > 1 Then
            Return strarr_s(0) & "." & strarr_s(1)
        Else
            Return ch_s
        End If
    End Function

    Public Function str_from_Me_text(ByVal Me_text As String) As String
        Dim ch_s As String
        Dim strarr_s() As String
        Dim str_final As String
        Dim seperator() As Char = {"\", "/"}
        Dim seperator2() As Char = {"."}
        Dim i As Integer
        ch_s = Me_text
        strarr_s = ch_s.Split(seperator)
        If strarr_s.Length > 1 Then
            ' Keeps the last path segment and drops the text after the final dot. Any inner dots
            ' are removed as well, so "a\x.v1.tsg" or "a/x.v1.tsg" yields "xv1". A name with no
            ' separator gets the label only.
            ch_s = strarr_s(strarr_s.Length - 1)
            strarr_s = ch_s.Split(seperator2)
            str_final = ""
            For i = 0 To strarr_s.Length - 2
                str_final = str_final & strarr_s(i)
            Next
            Return "ПЕРЕСЕЧЕНИЕ: " & str_final
        Else
            Return "ПЕРЕСЕЧЕНИЕ:"
        End If
    End Function

    ''' <summary>
    ''' Any code outside 1 to 7 matches no branch and returns Nothing.
    ''' </summary>
    Public Function group(ByVal group_id As Decimal) As String
        If group_id = 1 Then group = "Налево"
        If group_id = 2 Then group = "Прямо"
        If group_id = 3 Then group = "Направо"
        If group_id = 4 Then group = "Налево+Прямо"
        If group_id = 5 Then group = "Прямо+Направо"
        If group_id = 6 Then group = "Налево+Прямо+Направо"
        If group_id = 7 Then group = "Налево+Направо"
    End Function

    ''' <summary>
    ''' Exact, case-sensitive match; an unknown label returns 0, which is how group_check rejects
    ''' it.
    ''' </summary>
    Public Function group_id(ByVal group As String) As Integer
        If group = "Налево" Then group_id = 1
        If group = "Прямо" Then group_id = 2
        If group = "Направо" Then group_id = 3
        If group = "Налево+Прямо" Then group_id = 4
        If group = "Прямо+Направо" Then group_id = 5
        If group = "Налево+Прямо+Направо" Then group_id = 6
        If group = "Налево+Направо" Then group_id = 7
    End Function

    ''' <summary>
    ''' all is the approach's total lanes and left and right are its dedicated turn lanes. For
    ''' example, all 3, left 1 and right 1 give a through group (2) 1 lane and a through+right group
    ''' (5) 2 lanes. Codes outside 1 to 7 return 0.
    ''' </summary>
    Public Function lanes(ByVal group As Integer, ByVal all As Integer, ByVal left As Integer, ByVal right As Integer) As Integer
        Select Case group
            Case 1
                lanes = left
            Case 2
                lanes = all - right - left
            Case 3
                lanes = right
            Case 4
                lanes = all - right
            Case 5
                lanes = all - left
            Case 6
                lanes = all
            Case 7
                lanes = all
        End Select

    End Function

    ''' <summary>
    ''' Sums the movement volumes the group serves, so group 4 with LT 100 and TH 400 gets 500.
    ''' Unknown codes return 0.
    ''' </summary>
    Public Function group_V(ByVal group As Integer, ByVal LT As Integer, ByVal TH As Integer, ByVal RT As Integer) As Integer
        Select Case group
            Case 1
                group_V = LT
            Case 2
                group_V = TH
            Case 3
                group_V = RT
            Case 4
                group_V = LT + TH
            Case 5
                group_V = TH + RT
            Case 6
                group_V = LT + TH + RT
            Case 7
                group_V = LT + RT
        End Select

    End Function

    ''' <summary>
    ''' Multiplies 1900 per lane by N lanes and the nine factors, then stores the result in an
    ''' Integer, which rounds it. With N 2, fw 0.9 and all other factors 1, the result is 3420.
    ''' </summary>
    Public Function group_S(ByVal N As Integer, ByVal fw As Decimal, ByVal fg As Decimal, ByVal fp As Decimal, ByVal fbb As Decimal, ByVal fa As Decimal, ByVal fl As Decimal, ByVal fr As Decimal, ByVal fpl As Decimal, ByVal fpr As Decimal) As Integer
        group_S = 1900 * N * fw * fg * fbb * fp * fa * fl * fr * fpl * fpr
    End Function
    'Расчет эффективного зеленого
    Public Function ge(ByVal Gend As Integer, ByVal Rend As Integer, ByVal Yellow As Integer) As Integer
        If Rend > Gend Then
            ge = Gend + Yellow - Lost + Cycle - Rend
        Else
            ge = Gend + Yellow - Lost - Rend
        End If

    End Function
    'Расчет эффективного зеленого (для проверки правильности запрограммированного)
    Public Function ge2(ByVal Gend As Integer, ByVal Rend As Integer, ByVal Yellow As Integer) As Integer
        If Rend > Gend Then
            ge2 = Gend + Yellow + Cycle - Rend
        Else
            ge2 = Gend + Yellow - Rend
        End If

    End Function
    'ЗАДЕРЖКА ЗА СЧЕТ ПОПАДАНИЯ НА КРАСНЫЙ СИГНАЛ СВЕТОФОРА (1, 2)
    Public Function d1(ByVal g_c As Decimal, ByVal X As Decimal) As Decimal
        ' g_c must stay below 1 for the denominator to stay non-zero. Example, Cycle 60, g_c 0.5,
        ' X 0.8: 0.5·60·0.25/(1-0.4) = 12.5. X above 1 is capped at 1, so oversaturation does not
        ' increase this term.
        Return System.Math.Round(0.5 * Cycle * ((1 - g_c) ^ 2) / (1 - System.Math.Min(1, X) * g_c), 2)
    End Function
    'ЗАДЕРЖКА ЗА СЧЕТ СЛУЧАЙНЫХ ПРИБЫТИЙ АВТОМОБИЛЕЙ В ИНТЕРВАЛЕ ОДНОГО ЦИКЛА (3)
    Public Function d2(ByVal X As Decimal, ByVal c As Integer) As Decimal
        ' c must be non-zero. With X 1, c 900 and T 1, the first bracket is 0 and the root is
        ' √(4/900) ≈ 0.0667, which gives a delay of 60.
        Return System.Math.Round(900 * T * ((X - 1) + ((X - 1) ^ 2 + 4 * X / (c * T)) ^ 0.5), 2)
    End Function
    'Расчет фактора прогрессии движения
    Public Function PF(ByVal AT As Decimal, ByVal g_c As Decimal) As Decimal
        ' Fp and R_r stay 0 for an arrival type outside 1 to 6, which makes the result 0.
        Dim Fp As Decimal
        Dim R_r As Decimal
        Select Case AT
            Case 1
                Fp = 1
                R_r = 0.333
            Case 2
                Fp = 0.93
                R_r = 0.667
            Case 3
                Fp = 1
                R_r = 1
            Case 4
                Fp = 1.15
                R_r = 1.333
            Case 5
                Fp = 1
                R_r = 1.667
            Case 6
                Fp = 1
                R_r = 2
        End Select
        ' g_c must be below 1. For AT 2 and g_c 0.5: (1-0.3335)·0.93/0.5 ≈ 1.24, which is left
        ' uncapped. For AT 4: (1-0.6665)·1.15/0.5 ≈ 0.77.
        PF = (1 - System.Math.Min(1, R_r * g_c)) * Fp / (1 - g_c)
        If AT >= 3 Then
            PF = System.Math.Min(1, PF)
        End If

        PF = System.Math.Round(PF, 2)
    End Function
    'Функция определения уровня сервиса для детерминированных задержек
    Public Function LOS(ByVal d As Decimal) As String
        If d <= 10 Then
            LOS = "A"
        ElseIf d <= 20 And d > 10 Then
            LOS = "B"
        ElseIf d <= 35 And d > 20 Then
            LOS = "C"
        ElseIf d <= 55 And d > 35 Then
            LOS = "D"
        ElseIf d <= 80 And d > 55 Then
            LOS = "E"
        ElseIf d > 80 Then
            LOS = "F"
        End If
    End Function
    'Функция определения уровня сервиса для пешеходных задержек
    Public Function LOSp(ByVal d As Decimal) As String
        If d <= 10 Then
            LOSp = "A"
        ElseIf d <= 20 And d > 10 Then
            LOSp = "B"
        ElseIf d <= 30 And d > 20 Then
            LOSp = "C"
        ElseIf d <= 40 And d > 30 Then
            LOSp = "D"
        ElseIf d <= 60 And d > 40 Then
            LOSp = "E"
        ElseIf d > 60 Then
            LOSp = "F"
        End If
    End Function
    'ПЕШЕХОДНЫЕ ЗАДЕРЖКИ
    Public Function dp(ByVal g As Integer, ByVal r As Integer, ByVal y As Integer) As Decimal
        ' A runtime error jumps to en and skips the Return, so the function yields 0.
        On Error GoTo en
        Dim ges As Integer
        If r > g Then
            ges = g + y - Lost + Cycle - r
        Else
            ges = g + y - Lost - r
        End If
        ' The pedestrian wait grows with the square of the non-green time. With Cycle 60 and ges
        ' 20, the result is 0.5·40²/60 ≈ 13.33.
        Return System.Math.Round(0.5 * (Cycle - ges) ^ 2 / Cycle, 2)
en:

    End Function

    'Расчет кратности "полного" попадания на красный сигнал светофора с учетом обоих групп
    Public Function g_X(ByVal g1 As Integer, ByVal r1 As Integer, ByVal g2 As Integer, ByVal r2 As Integer) As Integer
        ' The result starts at 0 and grows by one for each shared green second. For example, with
        ' Cycle 60, the pairs (Rend 10, Gend 40) and (Rend 30, Gend 50) share seconds 31 to 40, so
        ' the result is 10.
        Dim i, c1, c2 As Integer
        c1 = 0
        c2 = 0
        If r1 > g1 Then
            c1 = Cycle
        End If
        If r2 > g2 Then
            c2 = Cycle
        End If
        ' Counts the seconds 1 to Cycle that are green in both groups. For an unwrapped group the
        ' test is Rend < i <= Gend; when Rend > Gend (c is Cycle), green runs from Rend to the
        ' cycle end and on from 0 to Gend, so i > Rend or i <= Gend.
        For i = 1 To Cycle
            If (i > r1 And i <= g1 Or c1 > 0 And (i > r1 Or i <= g1)) And (i > r2 And i <= g2 Or c2 > 0 And (i > r2 Or i <= g2)) Then
                g_X = g_X + 1
            End If
        Next


    End Function

    'Расчет фактора фазового плана
    Public Function Rp(ByVal AT As Integer) As Decimal
        ' Uses the same ratio table as PF's R_r. An arrival type outside 1 to 6 returns 0.
        Select Case AT
            Case 1
                Rp = 0.333
            Case 2
                Rp = 0.667
            Case 3
                Rp = 1
            Case 4
                Rp = 1.333
            Case 5
                Rp = 1.667
            Case 6
                Rp = 2
        End Select
    End Function

    'Функция определения фактора приоритета для данной группы
    Function Flt(ByVal group As Integer, ByVal groupO As Integer, ByVal Gend As Integer, ByVal Rend As Integer, ByVal Yellow As Integer, ByVal GendO As Integer, ByVal RendO As Integer, ByVal YellowO As Integer, ByVal Lanes As Integer, ByVal LanesO As Integer, ByVal LT As Integer, ByVal TH As Integer, ByVal RT As Integer, ByVal LTo As Integer, ByVal THo As Integer, ByVal RTo As Integer, ByVal ATo As Integer, ByVal Arrow As Integer) As Decimal
        ' Returns 1 for every input and reads none of its arguments.
        Flt = 1

    End Function

    Public Function flt0(ByVal group As Integer, ByVal LT As Integer, ByVal V As Integer) As Decimal
        On Error GoTo en
        ' Returning before any division avoids LT / V with no volume.
        If V = 0 Then Return 1
        ' An exclusive left group (1) keeps 0.95. Other groups get 1/(1+0.05·LT/V), so group 4
        ' with LT 100 and V 500 gets about 0.990.
        flt0 = 0.95
        If group <> 1 Then
            flt0 = 1 / (1 + 0.05 * LT / V)
        End If

        ' This override runs last, so groups 2, 3 and 5, and any group without left turns, end at
        ' 1 whatever was computed above.
        If group = 2 Or group = 3 Or group = 5 Or LT = 0 Then
            flt0 = 1
        End If

        Exit Function
en:
        ' Any runtime error shows this message instead of raising it, and the function returns the
        ' value set before the failure.
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Function

    'Функция определения фактор правоповоротного движения
    Function Frt(ByVal group As Integer, ByVal groupO As Integer, ByVal Gend As Integer, ByVal Rend As Integer, ByVal Yellow As Integer, ByVal GendO As Integer, ByVal RendO As Integer, ByVal YellowO As Integer, ByVal Lanes As Integer, ByVal LanesO As Integer, ByVal LT As Integer, ByVal TH As Integer, ByVal RT As Integer, ByVal LTo As Integer, ByVal THo As Integer, ByVal RTo As Integer) As Decimal
        On Error GoTo en
        Dim V As Integer

        Dim X_R As Integer
        Dim Vgo2 As Integer
        V = group_V(group, LT, TH, RT)
        ' A group without volume has no right turns to slow it, and RT / V would not be a number.
        If V = 0 Then Return 1

        ' The base factor follows frt0: 0.85 for an exclusive right group, 1-0.15·RT/V for others,
        ' and 1-0.135·RT/V for a single-lane shared group above 3. Groups 1, 2 and 4, and any
        ' group without right turns, are reset to 1.
        Frt = 0.85
        If group <> 3 Then
            Frt = 1 - 0.15 * (RT / V)
        End If

        If group > 3 And Lanes = 1 Then
            Frt = 1 - 0.135 * (RT / V)
        End If

        If group = 1 Or group = 2 Or group = 4 Or RT = 0 Then
            Frt = 1
        End If

        ' This local hides the module's ge function inside Frt and repeats its formula.
        Dim ge As Integer

        If Rend > Gend Then
            ge = Gend + Yellow - Lost + Cycle - Rend
        Else
            ge = Gend + Yellow - Lost - Rend
        End If
        Dim geo As Integer 'open
        If RendO > GendO Then
            geo = GendO + YellowO - Lost + Cycle - RendO
        Else
            geo = GendO + YellowO - Lost - RendO
        End If
        ' The overlap is counted in seconds over the whole cycle. When it is 0, the base factor is
        ' returned unchanged.
        X_R = g_X(Gend, Rend, GendO, RendO)
        If X_R > 0 Then

            ' Vgo2 is the other group's chosen movement volume scaled by Cycle/geo and divided by
            ' its lanes, then rounded into an Integer. geo or LanesO of 0 raises an error and
            ' shows the message box. For a groupO outside 1 to 7, Vgo2 stays 0.
            If groupO = 1 Then
                Vgo2 = LTo * Cycle / geo / LanesO
            End If

            If groupO = 2 Or groupO = 4 Then
                Vgo2 = THo * Cycle / geo / LanesO

            End If

            If groupO = 3 Then
                Vgo2 = RTo * Cycle / geo / LanesO
            End If

            If groupO = 5 Or groupO = 6 Then
                Vgo2 = THo * Cycle / geo / LanesO
            End If

            If groupO = 7 Then
                Vgo2 = RTo * Cycle / geo / LanesO
            End If
            Dim FrtP As Decimal, PrRT As Decimal
            PrRT = RT / V
            ' The second term is largest when Vgo2 is 0, at about 0.861. That is above 0.85, so
            ' the base factor is kept in that case.
            FrtP = System.Math.Max(2 * (1 + PrRT) / X_R, 1636.3636363636363 * System.Math.Exp(-Vgo2 * 2.1 / 3600) / 1900)
            'Функция определения фактор правоповоротного движения
            If group = 1 Or group = 2 Or group = 4 Or RT = 0 Then
                Frt = 1
            ElseIf FrtP > 0.85 Then
            Else
                ' This blends the two factors by seconds. With ge 30, X_R 10, Frt 0.97 and FrtP
                ' 0.6, the result is 0.97·20/30 + 0.6·10/30 ≈ 0.847.
                Frt = Frt * (ge - X_R) / ge + FrtP * X_R / ge ' X это X_R, то есть сколько раз поворотный попадает на красный за цикл 
            End If
        End If

        Exit Function
en:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Function

    ''' <summary>
    ''' Gives the same value as Frt when the two groups share no green. The caller supplies V and
    ''' Lanes directly.
    ''' </summary>
    Public Function frt0(ByVal group As Integer, ByVal RT As Integer, ByVal V As Integer, ByVal Lanes As Integer) As Decimal
        On Error GoTo en
        If V = 0 Then Return 1
        frt0 = 0.85
        If group <> 3 Then
            frt0 = 1 - 0.15 * (RT / V)
        End If

        If group > 3 And Lanes = 1 Then
            frt0 = 1 - 0.135 * (RT / V)
        End If

        If group = 1 Or group = 2 Or group = 4 Or RT = 0 Then
            frt0 = 1
        End If

        Exit Function
en:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка")
    End Function

    'Функция определения фактора влияния пешеходов для левоповоротных или прямых в детальной модели
    Function Fplt(ByVal group As Integer, ByVal Gend As Integer, ByVal Rend As Integer, ByVal Yellow As Integer, ByVal GendO As Integer, ByVal RendO As Integer, ByVal YellowO As Integer, ByVal Lanes As Integer, ByVal LanesO As Integer, ByVal LT As Integer, ByVal TH As Integer, ByVal RT As Integer, ByVal vPED As Integer, ByVal gq As Decimal, ByVal vo As Integer) As Decimal
        ' Returns 1 for every input.
        Fplt = 1

    End Function

    'Функция определения фактора влияния пешеходов для правоповоротных в детальной модели
    Function Fprt(ByVal group As Integer, ByVal Gend As Integer, ByVal Rend As Integer, ByVal Yellow As Integer, ByVal GendO As Integer, ByVal RendO As Integer, ByVal YellowO As Integer, ByVal Lanes As Integer, ByVal LanesO As Integer, ByVal LT As Integer, ByVal TH As Integer, ByVal RT As Integer, ByVal vPED As Integer) As Decimal

        ' Returns 1 for every input.
        Fprt = 1

    End Function

    ''' <summary>
    ''' Any direction other than "left" moves forward. With Cycle 60 and time_step 1, moving left
    ''' from 1 wraps to 60, and moving right from 60 wraps to 1. A single wrap is applied, so
    ''' time_step is expected not to exceed Cycle.
    ''' </summary>
    Public Function move_signal(ByVal t As Integer, ByVal direction As String) As Integer
        If direction = "left" Then
            move_signal = t - time_step
            If move_signal <= 0 Then
                move_signal = move_signal + Cycle
            End If
        Else
            move_signal = t + time_step
            If move_signal > Cycle Then
                move_signal = move_signal - Cycle
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns 1 when the approach's group combination is allowed and 0 otherwise. A gr_amount
    ''' other than 1, 2 or 3 is never checked and returns 1.
    ''' </summary>
    Public Function group_check(ByVal gr_amount As Integer, ByVal gr1 As String, ByVal gr2 As String, ByVal gr3 As String) As Integer
        Dim gri1, gri2, gri3 As Integer
        group_check = 1
        gri1 = group_id(gr1)
        gri2 = group_id(gr2)
        gri3 = group_id(gr3)

        Select Case gr_amount
            Case 1
                If gri1 <> 1 And gri1 <> 2 And gri1 <> 3 And gri1 <> 4 And gri1 <> 5 And gri1 <> 6 And gri1 <> 7 Then
                    group_check = 0
                End If
            Case 2
                ' With two groups, the allowed pairs are left with through, right or
                ' through+right, through with right, and left+through with right. A first group
                ' outside these matches no inner case and stays 0.
                If gri1 <> 1 And gri1 <> 2 And gri1 <> 4 Then
                    group_check = 0
                End If
                Select Case gri1
                    Case 1
                        If gri2 <> 2 And gri2 <> 3 And gri2 <> 5 Then
                            group_check = 0
                        End If
                    Case 2
                        If gri2 <> 3 Then
                            group_check = 0
                        End If
                    Case 4
                        If gri2 <> 3 Then
                            group_check = 0
                        End If
                End Select
            Case 3
                ' With three groups, only left, through and right in that exact order pass.
                If gri1 <> 1 Then
                    group_check = 0
                End If
                If gri2 <> 2 Then
                    group_check = 0
                End If
                If gri3 <> 3 Then
                    group_check = 0
                End If
        End Select

    End Function
End Module
