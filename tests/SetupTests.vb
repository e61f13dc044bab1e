''' <summary>
''' Checks how the program reads its two setup files. The species parameter file fills the species
''' arrays and the species tree, and the settings file sets point flags, field rules, picklists and
''' labels. LoadSpecies and WriteFile build the files, and each test queues the file path and the
''' button answers its dialogs need. The failing cases check that a file without the marker line,
''' with no species, or with an unknown record is not taken.
''' </summary>
Public Class SetupTests

    <Fact>
    Public Sub ParameterFileFillsSpeciesAndBuildsTree()
        UI.Run(
            Sub()
                LoadSpecies()
                ' The arrays are indexed by serial: row 2 of gsaSpecies holds the form letter and
                ' row 3 the group name, so serial 5 gives B and Fuels.
                Assert.Equal("FWD", gsaSpeciesAlpha(5))
                Assert.Equal("B", gsaSpecies(2, 5))
                Assert.Equal("Fuels", gsaSpecies(3, 5))
                Dim oRoot As TreeNode = TIApp.My.MyProject.Forms.frmSpList.trvSpecies.Nodes(0)
                ' Groups appear in file order under the root. A species node's text is the
                ' description padded to 16 characters followed by the code, and its Tag is the
                ' serial.
                Assert.Equal({"Trees", "Shrubs", "Fuels"}, oRoot.Nodes.Cast(Of TreeNode).Take(3).Select(Function(n) n.Text))
                Assert.Equal("Huckleberry     VAME", oRoot.Nodes(1).Nodes(0).Text)
                Assert.Equal(3, oRoot.Nodes(1).Nodes(0).Tag)
                ' A blank line after POTR does not stop the load, and MOSS, listed before any
                ' group, lands in a fourth node named Species.
                Assert.Equal("POTR", gsaSpeciesAlpha(2))
                Assert.Equal({"Species", "Moss            MOSS"}, {oRoot.Nodes(3).Text, oRoot.Nodes(3).Nodes(0).Text})
            End Sub)
        Assert.StartsWith("TransIn: Message|Loaded ", Shown(0))
    End Sub

    <Fact>
    Public Sub ParameterFileWithoutMarkerAnsweredCancelLoadsNothing()
        UI.Run(
            Sub()
                Expect(ParamFile("Species list"), "Cancel")
                Main.mnuOpenParamFile.PerformClick()
                Assert.False(gbSpeciesLoaded)
            End Sub)
        Assert.Contains("This may not be a Parameter file", Shown(0))
    End Sub

    <Fact>
    Public Sub ParameterFileWithoutSpeciesWarns()
        UI.Run(
            Sub()
                Expect(WriteFile("empty.dat", "1111 TransIn species", "end"), "OK")
                Main.cmdParamFile.PerformClick()
                Assert.False(gbSpeciesLoaded)
            End Sub)
        Assert.Equal("TransIn: Warning|No Species Codes Loaded into Help - Parameter File Error", Shown(0))
    End Sub

    <Fact>
    Public Sub SettingsFileAppliesFlagsFieldsLabelsAndRanges()
        Dim sSettings As String = WriteFile("settings.dat", ":settings", ":comment,test rules", ":pointflag,3,Check stake",
            ":field,txtCrew,text,FALSE,0,0", ":field,cboField11,picklist,TRUE,0,0,Moss,Rock", ":field,txtEntryDBH,number,TRUE,0,50",
            ":label,lblCrew,Crew Members")
        UI.Run(
            Sub()
                Main.cmdSettingsFile.PerformClick()
                Assert.Equal("Check stake", gsPointFlagArray(3))
                ' FALSE on txtCrew colours the box Wheat, the picklist values fill cboField11, and
                ' the DBH maximum of 50 is kept in gsaTransAttrib(2, 2).
                Assert.Equal(Drawing.Color.Wheat, Main.txtCrew.BackColor)
                Assert.Equal({"Moss", "Rock"}, Main.cboField11.Items.Cast(Of String))
                Assert.Equal("Crew", Main.lblCrew.Text)
                Assert.Equal("50", gsaTransAttrib(2, 2))
                Assert.Equal(sSettings, Main.txtSettingsFile.Text)
            End Sub, sSettings, "OK")
        Assert.Equal("TransIn|Settings file loaded.", Shown(0))
    End Sub

    <Fact>
    Public Sub SettingsFileWithUnknownRecordAnsweredCancelIsNotTaken()
        Dim sSettings As String = WriteFile("settings.dat", ":settings", ":colour,txtCrew,red")
        UI.Run(
            Sub()
                Main.mnuOpenSettingsFile.PerformClick()
                ' Cancel on the unknown-record prompt leaves no settings file recorded, either in
                ' the global or in the box.
                Assert.Equal("", gsSettingsFile)
                Assert.Equal("", Main.txtSettingsFile.Text)
            End Sub, sSettings, "Cancel")
        Assert.Contains("Unidentfied Record in Settings File, Continue?: :colour", Shown(0))
    End Sub

End Class
