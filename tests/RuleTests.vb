' The rules of Module1 that the jobs rest on.
Public Class RuleTests
    ''' <summary>
    ''' Each test instance resets the shared Cycle, Lost, T and time_step, because tests below
    ''' change T and time_step.
    ''' </summary>
    Public Sub New()
        Cycle = 60 : Lost = 4 : T = 1 : time_step = 1
    End Sub

    <Fact>
    Public Sub NumbersAndTitlesForTheScript()
        ' Numbers for the script use a point rather than the form's decimal comma.
        Assert.Equal("12.5", str_from_deci(12.5D))
        Assert.Equal("-20", str_from_deci(-20))
        ' Folder and extension are dropped and remaining dots removed, so x.v1.tsg gives xv1; a
        ' title without a path gives the bare heading.
        Assert.Equal("ПЕРЕСЕЧЕНИЕ: xv1", str_from_Me_text("Светофор 2.0 - C:\a\x.v1.tsg"))
        Assert.Equal("ПЕРЕСЕЧЕНИЕ: plan", str_from_Me_text("Светофор 2.0 - /tmp/plan.светофор2"))
        Assert.Equal("ПЕРЕСЕЧЕНИЕ:", str_from_Me_text("Светофор 2.0"))
    End Sub

    <Fact>
    Public Sub GroupTypesLanesAndVolumes()
        For id = 1 To 7
            Assert.Equal(id, group_id(group(id)))
        Next
        Assert.Equal(0, group_id("Разворот"))
        ' An unknown group name maps to 0.
        Assert.Equal(New Integer() {1, 2, 1, 3, 3, 4, 4}, Enumerable.Range(1, 7).Select(Function(id) lanes(id, 4, 1, 1)).ToArray())
        ' group_V adds the volumes of the turns a type holds: code 4 gives 10+20, code 5 gives
        ' 20+30, code 6 all three, code 7 10+30.
        Assert.Equal(New Integer() {10, 20, 30, 30, 50, 60, 40}, Enumerable.Range(1, 7).Select(Function(id) group_V(id, 10, 20, 30)).ToArray())
        ' 1900 × 2 lanes × 0.96 = 3648 when all other factors are 1.
        Assert.Equal(3648, group_S(2, 0.96D, 1, 1, 1, 1, 1, 1, 1, 1))
    End Sub

    <Fact>
    Public Sub LaneGroupSplitsOfAnApproach()
        ' An empty group is refused, as are a turn repeated across groups and groups out of the
        ' left, through, right order.
        Assert.Equal(1, group_check(1, "Налево+Направо", "", ""))
        Assert.Equal(0, group_check(1, "", "", ""))
        Assert.Equal(1, group_check(2, "Налево", "Прямо+Направо", ""))
        Assert.Equal(1, group_check(2, "Налево+Прямо", "Направо", ""))
        Assert.Equal(0, group_check(2, "Прямо", "Налево", ""))
        Assert.Equal(0, group_check(2, "Налево+Прямо", "Прямо", ""))
        Assert.Equal(1, group_check(3, "Налево", "Прямо", "Направо"))
        Assert.Equal(0, group_check(3, "Прямо", "Налево", "Направо"))
    End Sub

    <Fact>
    Public Sub EffectiveGreenWrapsPastTheCycleEnd()
        ' ge(20, 50, 3): green runs from 50 past 60 to 20, which is 30 s, and 30 + 3 amber − Lost
        ' 4 = 29.
        Assert.Equal(29, ge(20, 50, 3))
        Assert.Equal(26, ge(26, 60, 4))
        Assert.Equal(26, ge(56, 30, 4))
        ' dp is (C − ge)² / 2C: ge(56, 32, 4) = 24 gives 36²/120 = 10.8, and ge 26 gives 9.63.
        Assert.Equal(10.8D, dp(56, 32, 4))
        Assert.Equal(9.63D, dp(56, 30, 4))
        ' Seconds green in both groups: 51..60 and 1..20 against 1..55, then against 41..60 and 1..10.
        Assert.Equal(25, g_X(20, 50, 55, 0))
        Assert.Equal(20, g_X(20, 50, 10, 40))
    End Sub

    <Fact>
    Public Sub DelaysAndLevelsOfService()
        ' d1(0.5, 0.8) = 30 × 0.5² / (1 − 0.8 × 0.5) = 12.5; X above 1 is capped, so 1.4 gives the
        ' same as 1.
        Assert.Equal(12.5D, d1(0.5D, 0.8D))
        Assert.Equal(d1(0.5D, 1D), d1(0.5D, 1.4D))
        ' 900·T·((X−1) + √((X−1)² + 4X/(cT))) with X = 1, c = 1800 gives 42.43 for T = 1 and 21.21
        ' for T = 0.25.
        Assert.Equal(42.43D, d2(1D, 1800))
        T = 0.25D
        Assert.Equal(21.21D, d2(1D, 1800))
        Assert.Equal(0.77D, PF(4, 0.5D))
        Assert.Equal(1D, PF(4, 0.2D))
        Assert.Equal(1.01D, PF(2, 0.2D))
        ' Bounds are inclusive, as 10.01 giving B shows: up to 10, 20, 35, 55 and 80 s for
        ' vehicles, and 10 to 60 s for crossings.
        Assert.Equal("ABCDEF", String.Concat(New Decimal() {10, 20, 35, 55, 80, 80.01D}.Select(Function(d) LOS(d))))
        Assert.Equal("B", LOS(10.01D))
        Assert.Equal("ABCDEF", String.Concat(New Decimal() {10, 20, 30, 40, 60, 60.01D}.Select(Function(d) LOSp(d))))
    End Sub

    <Fact>
    Public Sub TurnFactorsWithoutConflicts()
        Assert.Equal(0.95D, flt0(1, 100, 100))
        Assert.Equal(1D, flt0(5, 100, 400))
        Assert.Equal(Math.Round(1 / 1.0125D, 6), Math.Round(flt0(4, 100, 400), 6))
        Assert.Equal(0.85D, frt0(3, 100, 100, 1))
        Assert.Equal(0.9625D, frt0(5, 100, 400, 2))
        Assert.Equal(0.96625D, frt0(5, 100, 400, 1))
        Assert.Equal(1D, frt0(4, 100, 400, 1))
    End Sub

    <Fact>
    Public Sub SignalMarksMoveByTheStepAndWrap()
        ' Marks wrap on the cycle: 1 moved left becomes 60, and 58 moved right by a step of 5
        ' becomes 3.
        Assert.Equal(60, move_signal(1, "left"))
        Assert.Equal(1, move_signal(60, "right"))
        time_step = 5
        Assert.Equal(25, move_signal(30, "left"))
        Assert.Equal(3, move_signal(58, "right"))
    End Sub
End Class
