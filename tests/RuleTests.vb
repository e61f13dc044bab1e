''' <summary>
''' The entry rules by species form. Species serials from ParamFile: 1 ABLA (C), 3 VAME (S),
''' 5 FWD, 6 CWD, 7 PRO and 8 ROCK (B), 9 ROAD (U); -9 is a code accepted without a match.
''' </summary>
Public Class RuleTests

    ''' <summary>Runs one rule with the given dialog answers and checks its result and that every answer was used.</summary>
    Private Shared Sub Check(Of T)(ByVal expected As T, ByVal rule As Func(Of T), ByVal ParamArray sAnswers As String())
        ' Answers are queued just before the rule runs, and the queue must be empty after it, so
        ' each call is pinned to exactly the dialogs it raises; an extra dialog with no answer
        ' left is caught by UI.Run at the end.
        Expect(sAnswers)
        Assert.Equal(expected, rule())
        Assert.Empty(UI.Answers)
    End Sub

    <Fact>
    Public Sub PointMustBeNumberWithinTransectPoints()
        UI.Run(
            Sub()
                ' Non-numeric points are refused after one notice, and the notice quotes the text,
                ' as the Shown(1) check shows.
                Check(False, Function() fValPoint("x", 0, 100), "OK")
                Check(False, Function() fValPoint("-", 0, 100), "OK")
                ' The upper limit comes from the transect-points box, not from the maximum passed
                ' in: with 50 set, 60 is out of range although 100 was passed.
                Main.cboTransectPoints.Text = "50"
                ' Out of range asks Yes/No: No refuses, and Yes accepts and records the point in
                ' gLastPoint.
                Check(False, Function() fValPoint("60", 0, 100), "No")
                Check(True, Function() fValPoint("60", 0, 100), "Yes")
                Assert.Equal(60, gLastPoint)
            End Sub)
        Assert.Equal("TransIn Error|Non-Numeric Point Number: -", Shown(1))
        Assert.StartsWith("TransIn Error|Point Error (0-50) 60", Shown(2))
    End Sub

    <Fact>
    Public Sub SpeciesIsLookedUpByNumberOrCode()
        UI.Run(
            Sub()
                ' Before any species are loaded, an unknown code passes as -9 without a dialog.
                Check(-9, Function() fValSpecies("XYZ", 0, 1000))
                ' A number outside 0-1000 raises a Yes/No prompt; No leads to the range notice and
                ' -1.
                Check(-1, Function() fValSpecies("1200", 0, 1000), "No", "OK")
                LoadSpecies()
                ' After loading, a number returns its serial. 12 and 600 lie within range but are
                ' not in the list, and each gives -1 after one notice.
                Check(5, Function() fValSpecies("5", 0, 1000))
                Check(-1, Function() fValSpecies("12", 0, 1000), "OK")
                Check(-1, Function() fValSpecies("600", 0, 1000), "OK")
                ' Codes match regardless of case, so fwd finds serial 5.
                Check(5, Function() fValSpecies("fwd", 0, 1000))
                ' An unknown code asks first: Yes takes it as -9, and No gives -1.
                Check(-9, Function() fValSpecies("XYZ", 0, 1000), "Yes")
                Check(-1, Function() fValSpecies("XYZ", 0, 1000), "No")
            End Sub)
        Assert.Equal("TransIn Error|Species Code # Not In Range: 0-1000", Shown(1))
        Assert.Equal("TransIn Error|Species Code # Not In List: 12", Shown(3))
    End Sub

    <Fact>
    Public Sub SizeDependsOnForm()
        UI.Run(
            Sub()
                LoadSpecies()
                ' Serial 1 is a tree (C), so a blank size is refused with two notices.
                Check(False, Function() fValDBH("", 1, 0, 300), "OK", "OK")
                Check(True, Function() fValDBH("12", 1, 0, 300))
                ' For FWD (serial 5, form B), 10 is accepted, 50 is refused and a blank passes.
                ' CWD (serial 6, same form) accepts 77, so the size rule depends on the code, not
                ' only on the form.
                Check(False, Function() fValDBH("50", 5, 0, 300), "OK")
                Check(True, Function() fValDBH("10", 5, 0, 300))
                Check(True, Function() fValDBH("", 5, 0, 300))
                Check(True, Function() fValDBH("77", 6, 0, 300))
                ' -9 accepts a blank but not text.
                Check(True, Function() fValDBH("", -9, 0, 300))
                Check(False, Function() fValDBH("x", -9, 0, 300), "OK")
            End Sub)
        Assert.Equal("TransIn Error|Invalid DBH/Size for FWD:50", Shown(3))
    End Sub

    <Fact>
    Public Sub CrownAndHeightAreNeededForTreesOnly()
        UI.Run(
            Sub()
                LoadSpecies()
                ' Trees need crown diameter and height, so blanks are refused with two notices.
                ' For a shrub (3), blanks pass, but an out-of-range value first asks Yes/No; No
                ' refuses it, with a further notice.
                Check(False, Function() fValCrownDiameter("", 1, 0, 100), "OK", "OK")
                Check(False, Function() fValCrownDiameter("150", 3, 0, 100), "No", "OK")
                Check(True, Function() fValCrownDiameter("", 3, 0, 100))
                Check(False, Function() fValCrownDiameter("x", 3, 0, 100), "OK")
                Check(False, Function() fValHeight("", 1, 1, 400), "OK", "OK")
                Check(False, Function() fValHeight("500", 3, 1, 400), "No", "OK")
                Check(True, Function() fValHeight("", 3, 1, 400))
                ' Non-numeric height is refused with one notice, the tenth of the run, which
                ' reports the range 1-400.
                Check(False, Function() fValHeight("x", 3, 1, 400), "OK")
            End Sub)
        Assert.Equal("TransIn Error|Crown Diameter Blank or Out of Range: 0-100", Shown(2))
        Assert.Equal("TransIn Error|Height Out of Range: 1-400", Shown(9))
    End Sub

    <Fact>
    Public Sub LayerDependsOnFormAndCode()
        UI.Run(
            Sub()
                LoadSpecies()
                ' Allowed layer values differ by code even within form B: FWD takes 6, CWD 53, PRO
                ' 8 and ROCK 0, and each refuses the other value shown.
                Check(True, Function() fValCrownPosition("9", 3))
                Check(True, Function() fValCrownPosition("2", 1))
                Check(False, Function() fValCrownPosition("4", 1), "OK")
                ' For a tree, 0 is accepted after one notice and -24 without any, while 4, 21 and
                ' 36 are refused.
                Check(True, Function() fValCrownPosition("0", 1), "OK")
                Check(True, Function() fValCrownPosition("-24", 1))
                Check(False, Function() fValCrownPosition("21", 1), "OK")
                Check(False, Function() fValCrownPosition("36", 1), "OK")
                Check(True, Function() fValCrownPosition("3", 3))
                Check(False, Function() fValCrownPosition("5", 3), "OK")
                Check(True, Function() fValCrownPosition("6", 5))
                Check(False, Function() fValCrownPosition("7", 5), "OK")
                Check(True, Function() fValCrownPosition("53", 6))
                Check(False, Function() fValCrownPosition("56", 6), "OK")
                Check(True, Function() fValCrownPosition("8", 7))
                Check(False, Function() fValCrownPosition("6", 7), "OK")
                Check(True, Function() fValCrownPosition("0", 8))
                Check(False, Function() fValCrownPosition("3", 8), "OK")
                Check(True, Function() fValCrownPosition("5", 9))
                Check(False, Function() fValCrownPosition("3", 9), "OK")
                Check(True, Function() fValCrownPosition("55", -9))
                ' For -9, 55 passes, 60 asks Yes/No and is refused on No, and a blank is refused.
                Check(False, Function() fValCrownPosition("60", -9), "No", "OK")
                Check(False, Function() fValCrownPosition("", -9), "OK")
            End Sub)
        Assert.Equal("TransIn Notice|Entering Trace Element CP = 0 ", Shown(2))
    End Sub

    <Fact>
    Public Sub NumberRangeAndBlankRule()
        UI.Run(
            Sub()
                ' The last argument lets a blank through; an out-of-range value asks Yes/No, and
                ' Yes accepts -12.
                Check(False, Function() fValidateNum("", "Size", 0, 10, False), "OK")
                Check(True, Function() fValidateNum("", "Size", 0, 10, True))
                Check(True, Function() fValidateNum("7", "Size", 0, 10, False))
                Check(True, Function() fValidateNum("-12", "Size", 0, 10, False), "Yes")
            End Sub)
        Assert.Equal("TransIn Error|Blank or Non-Numeric Size Value: ", Shown(0))
        Assert.StartsWith("TransIn Error|Size Error (0-10) -12", Shown(1))
    End Sub

End Class
