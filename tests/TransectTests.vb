''' <summary>
''' Exercises the transect grid on the Trnsct tab: entering, editing, inserting and deleting rows,
''' the column-header shortcuts, fuel profiles, site-tree data and reminders. Rows go in through
''' EnterRow, which fills the six entry boxes and presses the row button; the button reads + for
''' append and E while a row is being edited. Selecting a grid row copies it into the entry boxes,
''' and several tests rely on that to check what edit mode writes back. Column and Row read the
''' grid's texts for the asserts.
''' </summary>
Public Class TransectTests

    ''' <summary>
    ''' Reads one column's text from every row, top to bottom.
    ''' </summary>
    Private Shared Function Column(ByVal iColumn As Integer) As String()
        Return Main.grdTransect.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(iColumn).Text).ToArray()
    End Function

    <Fact>
    Public Sub CanopyHeaderListsNineCodesAndWritesPickedCode()
        UI.Run(
            Sub()
                Main.TabControl.SelectedTab = Main.tabTransect
                ' Header clicks go through OnColumnClick because a ListView offers no public call
                ' that raises ColumnClick.
                Raise(Main.grdTransect, "OnColumnClick", New ColumnClickEventArgs(4))
                Assert.True(Main.cboCanopyPos.Visible)
                Assert.Equal(9, Main.cboCanopyPos.Items.Count)
                Assert.Equal("1 Overstory Tree", Main.cboCanopyPos.Items(0))
                Assert.Equal("9 Trace", Main.cboCanopyPos.Items(8))
                ' The written code is the item's leading number: index 4 is item "5 ...", so the
                ' box gets 5, and the list hides again.
                Main.cboCanopyPos.SelectedIndex = 4
                Assert.Equal("5", Main.txtEntryCP.Text)
                Assert.False(Main.cboCanopyPos.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub FuelProfilesAppendFiveRowsAtNextPointAfterYes()
        UI.Run(
            Sub()
                ' With an empty grid, the first press (answered Yes) adds five rows at point 1:
                ' FWD at sizes 1, 10 and 100 in layer 6, then CWD in layer 7 and PRO in layer 8.
                Main.menu_Fuel_Profiles.PerformClick()
                Assert.Equal({"1", "1", "1", "1", "1"}, Column(0))
                Assert.Equal({"FWD", "FWD", "FWD", "CWD", "PRO"}, Column(1))
                Assert.Equal({"1", "10", "100", "", ""}, Column(2))
                Assert.Equal({"6", "6", "6", "7", "8"}, Column(4))
                Main.TabControl.SelectedTab = Main.tabTransect
                Main.grdTransect.Items(3).Selected = True
                Assert.Equal({"CWD", ""}, {Main.txtEntrySP.Text, Main.txtEntryHght.Text})
                ' The second press is answered No and adds nothing; the third, answered Yes, adds
                ' another five rows at point 2, one past the last point in the grid.
                Main.menu_Fuel_Profiles.PerformClick()
                Assert.Equal(5, Main.grdTransect.Items.Count)
                Main.menu_Fuel_Profiles.PerformClick()
                Assert.Equal({"1", "1", "1", "1", "1", "2", "2", "2", "2", "2"}, Column(0))
            End Sub, "Yes", "No", "Yes")
    End Sub

    <Fact>
    Public Sub ValidRowIsAppendedAndBadValueGetsMessageAndNoRow()
        UI.Run(
            Sub()
                LoadSpecies()
                ' The species code is stored as typed, in lower case.
                EnterRow("1", "abla", "12", "3", "1", "40")
                Assert.Equal({"1", "abla", "12", "3", "1", "40"}, Row(0))
                Expect("OK")
                ' A bad DBH shows its notice and adds no row.
                EnterRow("1", "ABLA", "x", "3", "1", "40")
                Assert.Equal(1, Main.grdTransect.Items.Count)
            End Sub)
        Assert.Equal("TransIn Error|Invalid Text in DBH Field: x", Shown.Last())
    End Sub

    <Fact>
    Public Sub EditRowReplacesItInPlace()
        UI.Run(
            Sub()
                EnterRow("1", "A", "", "", "5", "")
                EnterRow("2", "B", "", "", "5", "")
                Main.grdTransect.Items(0).Selected = True
                Assert.Equal("A", Main.txtEntrySP.Text)
                Main.cmEdit.PerformClick()
                Assert.Equal("E", Main.cmdRowEnter.Text)
                ' In E mode the entry replaces the selected row, and the button returns to +.
                EnterRow("1", "C", "", "", "5", "")
                Assert.Equal({"C", "B"}, Column(1))
                Assert.Equal("+", Main.cmdRowEnter.Text)
                Main.grdTransect.Items(1).Selected = True
                Main.cmEdit.PerformClick()
                Main.txtEntrySP.Text = "D"
                ' Selecting another row while editing first writes the boxes back into the row
                ' being edited (here D into row 1), then loads the new row's values.
                Main.grdTransect.Items(0).Selected = True
                Assert.Equal({"C", "D"}, Column(1))
                Assert.Equal("C", Main.txtEntrySP.Text)
                Main.cmEdit.PerformClick()
                Expect("OK")
                ' A bad value in E mode is refused, and the mode stays E.
                EnterRow("1", "E", "x", "", "5", "")
                Assert.Equal("E", Main.cmdRowEnter.Text)
                Expect("OK")
                ' Selecting another row while the refused value is pending shows a notice and
                ' keeps the boxes as typed, so DBH still reads x; the next entry still replaces
                ' row 0.
                Main.grdTransect.Items(1).Selected = True
                Assert.Equal("x", Main.txtEntryDBH.Text)
                EnterRow("1", "E", "", "", "5", "")
                Assert.Equal({"E", "D"}, Column(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRowRemovesSelectedRowAfterOk()
        UI.Run(
            Sub()
                EnterRow("1", "A", "", "", "5", "")
                EnterRow("2", "B", "", "", "5", "")
                Main.grdTransect.SelectedItems.Clear()
                ' With nothing selected, delete only shows Item Not Selected; the second press
                ' asks for confirmation, and OK removes row 0.
                Main.cmDelete.PerformClick()
                Main.grdTransect.Items(0).Selected = True
                Main.cmDelete.PerformClick()
                Assert.Equal({"B"}, Column(1))
            End Sub, "OK", "OK")
        Assert.EndsWith("|Item Not Selected", Shown(0))
        Assert.EndsWith("|Delete Selected Item?", Shown(1))
    End Sub

    <Fact>
    Public Sub InsertBlankRowGoesAfterSelectedRowInEditMode()
        UI.Run(
            Sub()
                EnterRow("1", "A", "", "", "5", "")
                EnterRow("2", "B", "", "", "5", "")
                Main.grdTransect.Items(0).Selected = True
                ' The blank row goes right after the selected one, takes that row's point, and
                ' puts the form in E mode, so the next entry fills it.
                Main.cmInsertHere.PerformClick()
                Assert.Equal({"1", "", "", "", "", ""}, Row(1))
                Assert.Equal("E", Main.cmdRowEnter.Text)
                EnterRow("1", "C", "", "", "5", "")
                Assert.Equal({"A", "C", "B"}, Column(1))
            End Sub, "OK")
    End Sub

    <Fact>
    Public Sub SiteTreeDataIsKeptOnRowAndSavedAfterIt()
        UI.Run(
            Sub()
                gsDataDirectory = IO.Path.GetDirectoryName(WriteFile("x.txt"))
                EnterRow("1", "A", "", "", "5", "")
                Main.grdTransect.Items(0).Selected = True
                Main.cmSiteTree.PerformClick()
                Dim frm As TIApp.frmSiteTree = TIApp.My.MyProject.Forms.frmSiteTree
                Pump(frm)
                frm.txtGrowth5.Text = "2"
                frm.txtGrowth10.Text = "3"
                frm.txtTotalAge.Text = "40"
                ' Done joins growth 5, growth 10 and total age with commas into the row's Tag, and
                ' saving appends those values after the row's six fields.
                frm.btnDone.PerformClick()
                Assert.Equal("2,3,40", Main.grdTransect.Items(0).Tag)
                Main.txtPlotID.Text = "P1"
                Main.cmdSave.PerformClick()
                Assert.Contains("1,A,,,5,,2,3,40", IO.File.ReadAllLines(IO.Path.Combine(gsDataDirectory, "P1_.plt")))
            End Sub, "OK", "OK")
    End Sub

    <Fact>
    Public Sub HeaderClicksStepPointListPlotSpeciesAndOpenHeightCalculator()
        UI.Run(
            Sub()
                EnterRow("7", "A", "", "", "5", "")
                EnterRow("7", "B", "", "", "5", "")
                EnterRow("7", "A", "1", "2", "5", "3")
                ' With point increment on, a point-header click gives the highest point plus one:
                ' 7 + 1 = 8.
                Raise(Main.grdTransect, "OnColumnClick", New ColumnClickEventArgs(0))
                Assert.Equal("8", Main.txtEntryPNT.Text)
                Main.chkPointIncrement.Checked = False
                ' With increment off, each click steps down by one: 8, 7, 6.
                Raise(Main.grdTransect, "OnColumnClick", New ColumnClickEventArgs(0))
                Raise(Main.grdTransect, "OnColumnClick", New ColumnClickEventArgs(0))
                Assert.Equal("6", Main.txtEntryPNT.Text)
                ' The species header lists each species in the plot once, in order of first entry.
                ' Picking one fills the species box, clears the size, crown, layer and height
                ' boxes, and hides the list.
                Raise(Main.grdTransect, "OnColumnClick", New ColumnClickEventArgs(1))
                Dim frm As TIApp.frmPlotSpList = TIApp.My.MyProject.Forms.frmPlotSpList
                Pump(frm)
                Assert.Equal({"A", "B"}, frm.lstPlotSpecies.Items.Cast(Of String))
                frm.lstPlotSpecies.SelectedIndex = 1
                Assert.Equal({"B", "", "", "", ""}, {Main.txtEntrySP.Text, Main.txtEntryDBH.Text, Main.txtEntryCD.Text, Main.txtEntryCP.Text, Main.txtEntryHght.Text})
                Assert.False(frm.Visible)
                ' The height header opens the height calculator.
                Raise(Main.grdTransect, "OnColumnClick", New ColumnClickEventArgs(5))
                Assert.True(TIApp.My.MyProject.Forms.frmHeightCalc.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesEntryBoxesButPoint()
        UI.Run(
            Sub()
                EnterRow("3", "A", "1", "2", "5", "4")
                ' Only the point box survives Clear; the other five come back empty even though
                ' all were filled.
                Main.cmdClearRow.PerformClick()
                Assert.Equal({"3", "", "", "", "", ""}, {Main.txtEntryPNT.Text, Main.txtEntrySP.Text, Main.txtEntryDBH.Text, Main.txtEntryCD.Text, Main.txtEntryCP.Text, Main.txtEntryHght.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub ReminderShowsOnceForNewHighestPoint()
        UI.Run(
            Sub()
                Expect(WriteFile("settings.dat", ":settings", ":pointflag,2,Check stake"), "OK")
                Main.cmdSettingsFile.PerformClick()
                EnterRow("1", "A", "", "", "5", "")
                Expect("OK")
                ' The flag for point 2 shows once, when the first row reaches point 2; the second
                ' row at point 2 meets no dialog.
                EnterRow("2", "A", "", "", "5", "")
                EnterRow("2", "B", "", "", "5", "")
                ' With reminders unchecked, a flag set directly for point 3 shows nothing, so the
                ' run's dialogs are exactly the settings notice and one reminder.
                Main.chkReminders.Checked = False
                gsPointFlagArray(3) = "Photo"
                EnterRow("3", "A", "", "", "5", "")
                Assert.Equal(4, Main.grdTransect.Items.Count)
            End Sub)
        Assert.Equal({"TransIn|Settings file loaded.", "Point:2 Reminder|Check stake"}, Shown)
    End Sub

    <Fact>
    Public Sub ArrowsAndEnterMoveThroughEntryBoxes()
        UI.Run(
            Sub()
                Main.TabControl.SelectedTab = Main.tabTransect
                ' Focused is only true on the active window, so the form is activated and Pump
                ' waits until it is.
                Main.Activate()
                Pump(Main)
                Main.txtEntryDBH.Focus()
                ' Right moves to the next entry box and Left moves back; Enter on the last box,
                ' Height, moves focus to the row button.
                Raise(Main.txtEntryDBH, "OnKeyUp", New KeyEventArgs(Keys.Right))
                Assert.True(Main.txtEntryCD.Focused)
                Raise(Main.txtEntryCD, "OnKeyUp", New KeyEventArgs(Keys.Left))
                Assert.True(Main.txtEntryDBH.Focused)
                Main.txtEntryHght.Focus()
                Raise(Main.txtEntryHght, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                Assert.True(Main.cmdRowEnter.Focused)
            End Sub)
    End Sub

End Class
