''' <summary>
''' Checks start-up and the About box: the main form created by the application object, its title,
''' opening tab, default data path and version label, and the About window reached from the Help
''' menu.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsMainWindowWithDataDirAndVersion()
        UI.Run(
            Sub()
                Dim app As New TIApp.My.MyApplication()
                Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                ' OnCreateMainForm is protected, so it is invoked by reflection; the MainForm it
                ' sets must be the same default instance the tests use.
                app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                Assert.Same(Main, app.GetType().GetProperty("MainForm", flags).GetValue(app))
                Assert.Equal("IXVARO TransIn", Main.Text)
                Assert.Same(Main.tabSetup, Main.TabControl.SelectedTab)
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Main.txtDataPath.Text)
                Assert.Equal("10.120711", Main.lblVersion.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        UI.Run(
            Sub()
                Main.mnuHelp_About.PerformClick()
                Dim frm As TIApp.frmAbout = TIApp.My.MyProject.Forms.frmAbout
                Pump(frm)
                Assert.True(frm.Visible)
                Assert.Contains("TransIn", frm.lblName.Text)
                ' The About form puts "Version " before gsVersion, so only containment is checked.
                Assert.Contains("10.120711", frm.lblVersion.Text)
            End Sub)
    End Sub

End Class
