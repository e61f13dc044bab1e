''' <summary>
''' Drives the utility menus of the shared Main form through UI.Run, clicking menus and buttons as a
''' user would, then asserting on control text and on the dialog log Shown. Pump is called after a
''' form opens and before its controls are touched. Extra strings passed to UI.Run answer the
''' dialogs in order, and Shown records each dialog as caption, a bar, then text.
''' </summary>
Public Class UtilityTests

    <Fact>
    Public Sub HeightCalculatorShowsHeightAndDoneCopiesIt()
        UI.Run(
            Sub()
                Main.menu_Calc_Tree_Hght.PerformClick()
                Dim frm As TIApp.frmHeightCalc = TIApp.My.MyProject.Forms.frmHeightCalc
                Pump(frm)
                frm.txtAngleToTop.Text = "50"
                frm.txtAngleToBase.Text = "-10"
                frm.txtSlopeAngle.Text = "0"
                frm.txtHorizDist.Text = "100"
                frm.cboAngleUnits.SelectedItem = "% Percent"
                frm.cboDistUnits.SelectedItem = "M"
                frm.cmdCalcHeight.PerformClick()
                ' Percent angles 50 and -10 over 100 give 100 × (0.50 + 0.10) = 60, and the
                ' expected 196.848 equals 60 × 3.2808.
                Assert.Equal(196.848, CDbl(frm.txtCalcHeight.Text), 3)
                frm.mnuDone.PerformClick()
                Assert.Equal(frm.txtCalcHeight.Text, Main.txtEntryHght.Text)
                Assert.False(frm.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub SpeciesListPickFillsCodeAndPresetsLayerAndSize()
        UI.Run(
            Sub()
                LoadSpecies()
                Main.menuUtil_SpeciesList.PerformClick()
                Dim frm As TIApp.frmSpList = TIApp.My.MyProject.Forms.frmSpList
                Pump(frm)
                frm.MenuDone.PerformClick()
                ' Done only hides the form, so the later menu clicks reuse the same frm and its
                ' tree.
                Assert.False(frm.Visible)
                Main.menuUtil_SpeciesList.PerformClick()
                Dim oFuels As TreeNode = frm.trvSpecies.Nodes(0).Nodes(2)
                ' Choosing a leaf is enough to copy the species, DBH and layer and hide the form,
                ' with no Done click.
                frm.trvSpecies.SelectedNode = oFuels.Nodes(0)
                Assert.Equal({"FWD", "1", "5"}, {Main.txtEntrySP.Text, Main.txtEntryDBH.Text, Main.txtEntryCP.Text})
                Assert.False(frm.Visible)
                Main.menuUtil_SpeciesList.PerformClick()
                frm.trvSpecies.SelectedNode = frm.trvSpecies.Nodes(0).Nodes(0).Nodes(0)
                ' This non-fuel species leaves DBH blank while still presetting the layer.
                Assert.Equal({"ABLA", "", "1"}, {Main.txtEntrySP.Text, Main.txtEntryDBH.Text, Main.txtEntryCP.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub DatePickerCopiesPickedDateIntoDateBox()
        UI.Run(
            Sub()
                Main.TabControl.SelectedTab = Main.tabHeader
                Main.Activate()
                Pump(Main)
                Main.dtpDate.Focus()
                Main.dtpDate.Value = New Date(2026, 5, 4)
                ' Focus leaves the picker before the date box is checked.
                Main.txtCrew.Focus()
                Assert.Equal(Main.dtpDate.Text, Main.txtDate.Text)
                Assert.Equal(New Date(2026, 5, 4), Date.Parse(Main.txtDate.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpPagesMissingGetTheirMessage()
        ' The folder is built here so the expected text matches each help message.
        Dim sFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\TransIn10p"
        UI.Run(
            Sub()
                Main.mnuHelp_FieldProc.PerformClick()
                Main.mnuHelp_TransInHelp.PerformClick()
            End Sub, "OK", "OK")
        ' Each help menu shows its own dialog, so two identical entries are expected.
        Assert.Equal({"TransIn Help|Sorry, help file not found in: " & sFolder, "TransIn Help|Sorry, help file not found in: " & sFolder}, Shown)
    End Sub

    <Fact>
    Public Sub ExitAnsweredNoKeepsProgramOpen()
        UI.Run(
            Sub()
                Main.mnuExit.PerformClick()
                Pump()
                Assert.True(Main.Visible)
            End Sub, "No")
        Assert.EndsWith("|Are You Sure You Want to Exit?", Shown(0))
    End Sub

End Class
