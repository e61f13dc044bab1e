Public Class frmPlotSpList
 ''' <summary>
 ''' Rebuilds the species list from the transect grid each time the form is activated, so an empty
 ''' grid leaves it empty.
 ''' </summary>
 Private Sub frmPlotSpList_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
  Dim lstData As ListViewItem
  Dim litems As ListView.ListViewItemCollection = frmTransIn.grdTransect.Items
  lstPlotSpecies.Items.Clear()
  If litems.Count > 0 Then
   Dim sSP As String
   ' VB array bounds are upper indexes, so this holds Count + 1 slots. A slot stays Nothing when
   ' its row repeats an earlier species.
   Dim sSPList(litems.Count) As String
   'fill out plot species list with unique sp codes from lstdata 
   For i As Integer = 0 To litems.Count - 1 Step 1
    lstData = litems.Item(i)
    ' Column 1 of each grid row holds the species code. For rows A, B, A the list gets A and B,
    ' and slot 2 stays empty.
    sSP = lstData.SubItems(1).Text
    If Array.IndexOf(sSPList, sSP) = -1 Then
     sSPList(i) = sSP
     lstPlotSpecies.Items.Add(sSP)
    End If
   Next
  End If
 End Sub

 ''' <summary>
 ''' Picking a species fills the species entry box, blanks the measurement boxes for a fresh tree
 ''' and hides the form.
 ''' </summary>
 Private Sub lstPlotSpecies_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPlotSpecies.SelectedValueChanged
  If Not (lstPlotSpecies.SelectedItem Is Nothing) Then
   frmTransIn.txtEntrySP.Text = lstPlotSpecies.SelectedItem.ToString
   frmTransIn.txtEntryDBH.Text = ""
   frmTransIn.txtEntryCD.Text = ""
   frmTransIn.txtEntryCP.Text = ""
   frmTransIn.txtEntryHght.Text = ""
   Hide()
  End If
 End Sub

 Private Sub menuDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDone.Click
  If Not (lstPlotSpecies.SelectedItem Is Nothing) Then
   frmTransIn.txtEntrySP.Text = lstPlotSpecies.SelectedItem.ToString
   frmTransIn.txtEntryDBH.Text = ""
   frmTransIn.txtEntryCD.Text = ""
   frmTransIn.txtEntryCP.Text = ""
   frmTransIn.txtEntryHght.Text = ""
  End If
  Hide()
 End Sub

 Private Sub MenuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCancel.Click
  Hide()
 End Sub

End Class
