Public Class TransectTests

    Private Shared Function Column(ByVal iColumn As Integer) As String()
        Return Main.grdTransect.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(iColumn).Text).ToArray()
    End Function

    <Fact>
    Public Sub CanopyHeaderListsNineCodesAndWritesPickedCode()
        UI.Run(
            Sub()
                Main.TabControl.SelectedTab = Main.tabTransect
                Raise(Main.grdTransect, "OnColumnClick", New ColumnClickEventArgs(4))
                Assert.True(Main.cboCanopyPos.Visible)
                Assert.Equal(9, Main.cboCanopyPos.Items.Count)
                Assert.Equal("1 Overstory Tree", Main.cboCanopyPos.Items(0))
                Assert.Equal("9 Trace", Main.cboCanopyPos.Items(8))
                Main.cboCanopyPos.SelectedIndex = 4
                Assert.Equal("5", Main.txtEntryCP.Text)
                Assert.False(Main.cboCanopyPos.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub FuelProfilesAppendFiveRowsAtNextPointAfterYes()
        UI.Run(
            Sub()
                Main.menu_Fuel_Profiles.PerformClick()
                Assert.Equal({"1", "1", "1", "1", "1"}, Column(0))
                Assert.Equal({"FWD", "FWD", "FWD", "CWD", "PRO"}, Column(1))
                Assert.Equal({"1", "10", "100", "", ""}, Column(2))
                Assert.Equal({"6", "6", "6", "7", "8"}, Column(4))
                Main.menu_Fuel_Profiles.PerformClick()
                Assert.Equal(5, Main.grdTransect.Items.Count)
                Main.menu_Fuel_Profiles.PerformClick()
                Assert.Equal({"1", "1", "1", "1", "1", "2", "2", "2", "2", "2"}, Column(0))
            End Sub, "Yes", "No", "Yes")
    End Sub

End Class
