''' <summary>
''' Drives the main window's file paths end to end: choosing the data folder, saving a plot to a
''' .plt file, reading it back through Edit, and the checks that stop a save. Each test runs its
''' body through UI.Run with the dialog answers it expects, in order, so a missing or extra message
''' box fails the test. Files land in fresh random folders from NewFolder or WriteFile, so an
''' existence check sees only what that test wrote. Saved file names are the plot ID and GPS target,
''' upper-cased and joined by an underscore, so "p7" and "rt1" give P7_RT1.plt.
''' </summary>
Public Class FileTests

    Private Shared Function NewFolder(ByVal sParent As String) As String
        ' GetRandomFileName gives a new name on each call, so each test gets an empty folder of
        ' its own under the given parent.
        Dim sDir As String = IO.Path.Combine(sParent, IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    Private Shared Function PickFolder(ByVal sFolder As String, ByVal oButton As MenuItem) As String
        Dim frm As TIApp.frmDirSelect = TIApp.My.MyProject.Forms.frmDirSelect
        Main.cmdSetDataPath.PerformClick()
        ' Waits until the picker is the active form, so its tree is filled before it is searched.
        Pump(frm)
        ' The folder is matched by node text against the whole path passed in, among the first
        ' root node's children; Single throws if there is no match or more than one.
        Dim oNode As TreeNode = frm.treDirectory.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = sFolder)
        frm.treDirectory.SelectedNode = oNode
        oButton.PerformClick()
        ' Returns the picker's path box as it stands after the button press, which the caller
        ' compares with the folder it chose.
        Return frm.txtPath.Text
    End Function

    <Fact>
    Public Sub DataFolderPickedWithDoneIsUsedAndCancelLeavesIt()
        ' Both folders sit under the Personal folder, and PickFolder must find each of them among
        ' the picker's first root node's children.
        Dim sHome As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Dim sPicked As String = NewFolder(sHome)
        Dim sOther As String = NewFolder(sHome)
        UI.Run(
            Sub()
                Dim frm As TIApp.frmDirSelect = TIApp.My.MyProject.Forms.frmDirSelect
                Assert.Equal(sPicked, PickFolder(sPicked, frm.menuDone))
                Assert.Equal(sPicked, Main.txtDataPath.Text)
                ' Cancel must leave the data path at the folder taken with Done.
                PickFolder(sOther, frm.menuCancel)
                Assert.Equal(sPicked, Main.txtDataPath.Text)
                Main.txtPlotID.Text = "p7"
                Main.txtGPSTarget.Text = "rt1"
                ' Lower-case IDs still give an upper-case file name, and the file must land in the
                ' folder picked with Done; the two OK answers cover the message boxes met on this
                ' path.
                Main.cmdSave.PerformClick()
                Assert.True(IO.File.Exists(IO.Path.Combine(sPicked, "P7_RT1.plt")))
            End Sub, "OK", "OK")
    End Sub

    <Fact>
    Public Sub EditPlotRefillsHeaderRowsGrowthAndComment()
        Dim sDir As String = NewFolder(IO.Path.GetTempPath())
        UI.Run(
            Sub()
                ' The save goes into a fresh folder set directly in the global, not through the
                ' picker.
                gsDataDirectory = sDir
                Main.txtPlotID.Text = "P8"
                Main.txtGPSTarget.Text = "RT2"
                Main.txtCrew.Text = "AB"
                Main.txtComment.Text = "windy"
                For Each sRow As String() In {New String() {"1", "ABLA", "12", "3", "1", "40"}, New String() {"2", "FWD", "10", "0", "6", ""}}
                    Main.grdTransect.Items.Add(New ListViewItem(sRow))
                Next
                ' Tags hold the site-tree values as comma-joined text; the second one starts with
                ' an empty field, so the round trip must keep a blank leading value.
                Main.grdTransect.Items(0).Tag = "2,3,40"
                Main.grdTransect.Items(1).Tag = ",3,40"
                Main.cmdSave.PerformClick()
                ' Answered Yes in the answer list, so the header is cleared; the Crew check proves
                ' that the edit below refills it.
                Main.mnuNewPlot.PerformClick()
                Assert.Equal("", Main.txtCrew.Text)
                ' Moving the data directory away shows that loading a plot sets it back to the
                ' folder the file was read from, both in the global and in the Setup tab's box.
                gsDataDirectory = IO.Path.GetTempPath()
                ' The open-file dialog takes the saved plot's full path from the answers, followed
                ' by an OK for the loaded notice.
                Main.mnuEdit.PerformClick()
                Assert.Equal("P8", Main.txtPlotID.Text)
                Assert.Equal("AB", Main.txtCrew.Text)
                Assert.Equal("windy", Main.txtComment.Text)
                Assert.Equal(2, Main.grdTransect.Items.Count)
                Assert.Equal({"1", "ABLA", "12", "3", "1", "40"}, Row(0))
                Assert.Equal("2,3,40", Main.grdTransect.Items(0).Tag)
                Assert.Equal("FWD", Main.grdTransect.Items(1).SubItems(1).Text)
                Assert.Equal(",3,40", Main.grdTransect.Items(1).Tag)
                Assert.Equal(sDir, gsDataDirectory)
                Assert.Equal(sDir, Main.txtDataPath.Text)
            End Sub, "OK", "OK", "Yes", IO.Path.Combine(sDir, "P8_RT2.plt"), "OK")
        Assert.Contains("Plot Data Loaded for Editing...", Shown.Last())
    End Sub

    <Fact>
    Public Sub EditPlotSkipsBlankLinesAndStopsAtStrayLineBetweenSections()
        ' Both files have the same name, but WriteFile puts each in its own folder. The first has
        ' blank lines between sections, which loading must skip.
        Dim sBlanks As String = WriteFile("P9_RT1.plt", ":transin", "txtPlotID,P9", ":end", "", ":point,LCCode,Size,CDFreq,Layer", "1,ABLA,12,3,1,40", ":end", "", ":comment", "calm", ":end")
        ' The second has a stray line between the header's :end and the :point section.
        Dim sPlot As String = WriteFile("P9_RT1.plt", ":transin", "txtPlotID,P9", ":end", "stray", ":point,LCCode,Size,CDFreq,Layer", "1,ABLA,12,3,1,40", ":end")
        UI.Run(
            Sub()
                Main.mnuEdit.PerformClick()
                Assert.Equal({"1", "ABLA", "12", "3", "1", "40"}, Row(0))
                Assert.Equal("calm", Main.txtComment.Text)
                ' Loading the second file must empty the grid left by the first: the header before
                ' the stray line is kept, but no row is loaded and the edit-file box stays empty.
                Main.mnuEdit.PerformClick()
                Assert.Equal("P9", Main.txtPlotID.Text)
                Assert.Equal(0, Main.grdTransect.Items.Count)
                Assert.Equal("", Main.txtEditFile.Text)
            End Sub, sBlanks, "OK", sPlot, "OK", "OK")
        ' Three notices arrive in order: loaded for the first file, then the format error and the
        ' incomplete warning for the second.
        Assert.Contains("Plot Data Loaded for Editing...", Shown(0))
        Assert.Contains("Error in transect file formatting", Shown(1))
        Assert.Contains("Plot Data May Not Be Complete", Shown(2))
    End Sub

    <Fact>
    Public Sub SaveWritesPlotFileAndBackupAndAsksBeforeOverwrite()
        Dim sDir As String = NewFolder(IO.Path.GetTempPath())
        Dim sFile As String = IO.Path.Combine(sDir, "P7_RT1.plt")
        UI.Run(
            Sub()
                gsDataDirectory = sDir
                Main.txtPlotID.Text = "p7"
                Main.txtGPSTarget.Text = "rt1"
                Main.txtComment.Text = "ok"
                EnterRow("1", "A", "", "", "5", "")
                Main.cmdSave.PerformClick()
                Dim sLines As String() = IO.File.ReadAllLines(sFile)
                Assert.Equal(":transin", sLines(0))
                Assert.Contains("txtGPSTarget,rt1", sLines)
                ' From the first :end on, the file is the :point section with one line per grid
                ' row, blank cells kept as empty fields (1,A,,,5,), then the :comment section.
                ' Header lines before it are name,value pairs that keep the typed case.
                Assert.Equal({":end", ":point,LCCode,Size,CDFreq,Layer", "1,A,,,5,", ":end", ":comment", "ok", ":end"}, sLines.Skip(Array.IndexOf(sLines, ":end")))
                ' Each save also leaves a .plk backup in My Documents whose name begins with the
                ' plot file's name.
                Assert.NotEmpty(IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "P7_RT1*.plk"))
                Main.txtComment.Text = "changed"
                ' The overwrite question is answered No, so the file keeps the first comment and
                ' the save reports an error; the last two dialogs checked below are that pair.
                Main.mnuSave.PerformClick()
                Assert.Contains("ok", IO.File.ReadAllLines(sFile))
            End Sub, "OK", "OK", "OK", "No", "OK")
        Assert.Equal("TransIn|Data Saved to Transect File: " & sDir & "\P7_RT1.plt", Shown(1))
        Assert.Equal({"TransIn Warning|File already exists, overwrite?", "TIApp|error saving Transect Data"}, Shown.Skip(3))
    End Sub

    <Fact>
    Public Sub SaveRefusesBlankOrPlotIdPlaceholder()
        UI.Run(
            Sub()
                ' A blank-looking ID and the literal placeholder plot_id are both refused. Each
                ' refusal meets two message boxes, hence four OK answers and the checks on dialogs
                ' 0 and 2.
                Main.txtPlotID.Text = " "
                Main.cmdSave.PerformClick()
                Main.txtPlotID.Text = "plot_id"
                Main.cmdSave.PerformClick()
            End Sub, "OK", "OK", "OK", "OK")
        Assert.Equal("TransIn|Please enter plot ID before saving", Shown(0))
        Assert.Equal("TransIn|Please enter plot ID before saving", Shown(2))
    End Sub

    <Fact>
    Public Sub SaveChecksHeaderFieldsBySettingsRules()
        Dim sDir As String = NewFolder(IO.Path.GetTempPath())
        ' Each :field record gives control name, type, a blank flag, minimum and maximum: txtCrew
        ' with FALSE may not be blank, txtAzimuth with TRUE may, and txtSlope must lie in 0 to 90.
        Dim sSettings As String = WriteFile("settings.dat", ":settings", ":field,txtCrew,text,FALSE,0,0", ":field,txtSlope,number,TRUE,0,90", ":field,txtAzimuth,text,TRUE,0,0")
        UI.Run(
            Sub()
                gsDataDirectory = sDir
                ' The settings path is the first answer, taken by the open-file dialog that this
                ' button shows.
                Main.cmdSettingsFile.PerformClick()
                Main.txtPlotID.Text = "P2"
                Main.cmdSave.PerformClick()
                Main.txtCrew.Text = "AB"
                ' 120 is outside 0-90; the range prompt is answered No, which keeps the save
                ' refused.
                Main.txtSlope.Text = "120"
                Main.cmdSave.PerformClick()
                Main.txtSlope.Text = "30"
                ' A comma in a text value is refused; header values are written to the file as
                ' name,value lines.
                Main.txtAzimuth.Text = "1,2"
                Main.cmdSave.PerformClick()
                ' None of the three refused saves wrote a file.
                Assert.Empty(IO.Directory.GetFiles(sDir))
                Main.txtAzimuth.Text = ""
                Main.cmdSave.PerformClick()
                ' With the GPS target left blank, the name ends in an underscore: P2_.plt.
                Assert.True(IO.File.Exists(IO.Path.Combine(sDir, "P2_.plt")))
            End Sub, sSettings, "OK", "OK", "OK", "No", "OK", "OK", "OK", "OK")
        Assert.Equal({"Data Error|Blank value not allowed in txtCrew", "TIApp|Error Saving Transect Data"}, Shown.Skip(1).Take(2))
        Assert.StartsWith("TransIn Error|txtSlope Error (0-90) 120", Shown(3))
        Assert.Equal("TransIn Error|Comma in text field is not allowed: 1,2", Shown(5))
    End Sub

    <Fact>
    Public Sub NewPlotAfterYesClearsHeaderAndGridButKeepsFilePaths()
        UI.Run(
            Sub()
                Main.txtParamFile.Text = "species.dat"
                Main.txtCrew.Text = "AB"
                Main.cboInterval.Text = "15"
                EnterRow("1", "A", "", "", "5", "")
                ' The first New Plot is answered No and changes nothing; the second, answered Yes,
                ' clears the header boxes, the interval and the grid.
                Main.mnuNewPlot.PerformClick()
                Assert.Equal("AB", Main.txtCrew.Text)
                Main.mnuNewPlot.PerformClick()
                Assert.Equal({"", "", ""}, {Main.txtCrew.Text, Main.cboInterval.Text, Main.txtPlotID.Text})
                Assert.Equal(0, Main.grdTransect.Items.Count)
                ' File paths survive the reset: the parameter file box keeps its path, and the
                ' data path is still the Application Data default set at start.
                Assert.Equal("species.dat", Main.txtParamFile.Text)
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Main.txtDataPath.Text)
            End Sub, "No", "Yes")
    End Sub

End Class
