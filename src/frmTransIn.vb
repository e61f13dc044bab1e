''' <summary>
''' Main entry form: it passes menu, button and transect-list events on to shared routines and
''' helper forms. Row entry has two modes, and the caption of cmdRowEnter is the mode flag. With "+"
''' it validates the boxes and appends a row through fAddRow. With "E" it validates them and
''' overwrites the row at the shared gEditRow index through fReplaceRow. The edit, insert and
''' site-tree menu items set gEditRow, and it goes back to -1 only after a replace succeeds.
''' Selecting a row first commits any pending edit and then loads that row into the entry boxes.
''' </summary>
Public Class frmTransIn

  ''' <summary>
  ''' Sets the default data folder to the per-user application data folder before any save can run.
  ''' The path is kept in the shared gsDataDirectory and shown on the Setup tab.
  ''' </summary>
  Private Sub frmTransIn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    'Default Data Directory
    gsDataDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
    txtDataPath.Text = gsDataDirectory

    ' The canopy-position list sits over the grid and stays hidden until the CP header is clicked.
    ' It hides again when a choice is made or it loses focus.
    cboCanopyPos.Visible = False
    fLoadCanopyPosValues()
    'Version Display
    lblVersion.Text = gsVersion
  End Sub

  Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
    ' fSaveData returns a Boolean, and only a failure is reported here. The Save Plot menu item
    ' does the same.
    If Not fSaveData() Then
      MsgBox("Error Saving Transect Data")
    End If
  End Sub
#Region "Methods for Header and Transect Entry"

  ''' <summary>
  ''' Column headers work as entry shortcuts instead of sorting. Clicking Pnt steps the point box by
  ''' one: up when "Pnt +" is checked, down otherwise. For example, "7" becomes "8" or "6". A blank
  ''' or non-numeric value is left unchanged.
  ''' </summary>
  Private Sub grdTransect_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles grdTransect.ColumnClick
    Select Case e.Column
      Case 0 'Point Number
        If chkPointIncrement.Checked Then
          If txtEntryPNT.Text <> "" Then
            If IsNumeric(txtEntryPNT.Text) Then
              txtEntryPNT.Text = CStr(CInt(txtEntryPNT.Text) + 1)
            End If
          End If
        Else
          If txtEntryPNT.Text <> "" Then
            If IsNumeric(txtEntryPNT.Text) Then
              txtEntryPNT.Text = CStr(CInt(txtEntryPNT.Text) - 1)
            End If
          End If
        End If
      Case 1 ' Species abbreviation
        ' The helper forms open with Show, which is non-modal, so the entry form stays usable
        ' while they are open.
        frmPlotSpList.Show()
      Case 2 'DBH
      Case 3 ' Cover Type Decid/Coniferous
      Case 4 ' Cover class
        ' The list appears only if it is enabled, and that state is set outside this file.
        If cboCanopyPos.Enabled Then
          cboCanopyPos.Visible = True
        End If
      Case 5 ' Height
        frmHeightCalc.Show()
    End Select
  End Sub

  Private Sub grdTransect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransect.SelectedIndexChanged
    'This is used to load the transect dataregardless of sort order
    Dim itmSelected As ListViewItem
    Dim iSel As ListView.SelectedIndexCollection

    iSel = grdTransect.SelectedIndices

    ' The grid selects one row at a time, and that row is the first selected index.
    If iSel.Count > 0 Then

      itmSelected = grdTransect.Items(iSel.Item(0))

      ' A pending edit is committed before the new row's values overwrite the boxes, otherwise the
      ' edited values would be lost. The caption returns to "+" once validation passes; while it
      ' fails, edit mode and the edited values stay.
      If cmdRowEnter.Text = "E" Then 'User wants to exit edit
        If fValidateTransect() Then
          cmdRowEnter.Text = "+"
          cmdRowEnter.BackColor = Color.PowderBlue
          If fReplaceRow(gEditRow) Then
            gEditRow = -1
          Else
            MsgBox("Error Editting Row.", , "TransIn Error")
          End If
        End If
      End If
      If cmdRowEnter.Text <> "E" Then fLoadDataEntryBoxes(itmSelected)
    End If
  End Sub

  Private Sub txtEntrySP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEntrySP.KeyUp

  End Sub
  ''' <summary>
  ''' In "E" mode it replaces the row at gEditRow, then reselects and scrolls to that row. In "+"
  ''' mode it appends a validated row. In both cases focus goes back to the species box so the next
  ''' tree can be typed.
  ''' </summary>
  Private Sub cmdRowEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRowEnter.Click

    If cmdRowEnter.Text = "E" Then 'User wants to exit edit
      If fValidateTransect() Then
        cmdRowEnter.Text = "+"
        cmdRowEnter.BackColor = Color.PowderBlue
        If fReplaceRow(gEditRow) Then 'Attempt to replace it in the listview
          ' gEditRow still holds the edited index at this point. It is cleared only after the row
          ' has been reselected.
          grdTransect.Items(gEditRow).Selected = True
          grdTransect.Items(gEditRow).Focused = True
          grdTransect.EnsureVisible(gEditRow)
          gEditRow = -1

        Else
          MsgBox("Row Edit Failed.", , "TransIn Error")
        End If
        txtEntrySP.Focus()
      End If
    Else

      If fValidateTransect() Then
        If fAddRow() Then
          ' The newly added row is taken to be the last item, so Count - 1 selects it.
          grdTransect.Items(grdTransect.Items.Count - 1).Selected = True
          grdTransect.Items(grdTransect.Items.Count - 1).Focused = True
          grdTransect.EnsureVisible(grdTransect.Items.Count - 1)
          txtEntrySP.Focus()
        End If
      End If
    End If
  End Sub

  Private Sub cboCanopyPos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCanopyPos.LostFocus
    cboCanopyPos.Visible = False
  End Sub
  Private Sub cboCanopyPos_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCanopyPos.SelectedValueChanged
    ' The canopy code is the 1-based list position, so the first entry writes "1". A cleared
    ' selection (index -1) writes "0".
    txtEntryCP.Text = CStr(cboCanopyPos.SelectedIndex + 1)
    cboCanopyPos.Visible = False
  End Sub

  ''' <summary>
  ''' One handler serves all six entry boxes. Selecting the whole text lets typing replace the old
  ''' value when the user moves between boxes.
  ''' </summary>
  Private Sub txtEntry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntrySP.GotFocus, txtEntryPNT.GotFocus, txtEntryDBH.GotFocus, _
  txtEntryCD.GotFocus, txtEntryCP.GotFocus, txtEntryHght.GotFocus
    ' select all text
    Dim oTB As TextBox = CType(sender, TextBox)

    oTB.SelectAll()

  End Sub
  ''' <summary>
  ''' Left moves back through the tab order, and Right or Enter moves forward, skipping controls
  ''' without TabStop and wrapping at the ends. Following TabIndex, Enter in the height box (6)
  ''' lands on the "+" button (7), because the canopy list and the grid have TabStop off.
  ''' </summary>
  Private Sub txtEntry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEntrySP.KeyUp, txtEntryPNT.KeyUp, txtEntryDBH.KeyUp, txtEntryCD.KeyUp, txtEntryCP.KeyUp, txtEntryHght.KeyUp
    ' handle arrows
    If e.KeyCode = Keys.Left Then
      e.Handled = True
      Dim oTB As Control = CType(sender, Control)
      Me.SelectNextControl(oTB, False, True, True, True)

    ElseIf e.KeyCode = Keys.Right Or e.KeyCode = Keys.Enter Then
      e.Handled = True
      Dim oTB As Control = CType(sender, Control)
      Me.SelectNextControl(oTB, True, True, True, True)
    End If
  End Sub
  ''' <summary>
  ''' Enters edit mode by setting the "E" caption, the pink colour and gEditRow. It does not load
  ''' the boxes itself; it relies on the selection change having loaded the row already.
  ''' </summary>
  Private Sub cmEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmEdit.Click  'preserve  the original row
    Dim iSel As ListView.SelectedIndexCollection

    iSel = grdTransect.SelectedIndices()
    If iSel.Count > 0 Then
      cmdRowEnter.Text = "E"
      cmdRowEnter.BackColor = Color.HotPink ' hot pink
      gEditRow = iSel(0)

      txtEntryPNT.Focus()
      txtEntryPNT.SelectAll()


    End If
  End Sub
  Private Sub cmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDelete.Click
    Dim itmSelected As ListViewItem
    Dim iSel As ListView.SelectedIndexCollection

    iSel = grdTransect.SelectedIndices()

    ' Acts only when exactly one row is selected and the user confirms.
    If iSel.Count = 1 Then
      If MsgBox("Delete Selected Item?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
        itmSelected = grdTransect.Items(iSel.Item(0))
        grdTransect.Items.Remove(itmSelected)

      End If
    Else
      MsgBox("Item Not Selected")
    End If
  End Sub
  ''' <summary>
  ''' Inserts a blank row just after the selected one; for example, with row 3 selected the new row
  ''' goes in at 4. It then selects the new row and switches to edit mode, so the next "E" press
  ''' fills it through fReplaceRow.
  ''' </summary>
  Private Sub cmInsertHere_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmInsertHere.Click 'inserts a blank row at the selected location
    Dim iSel As ListView.SelectedIndexCollection
    Dim iSelNext As Integer

    iSel = grdTransect.SelectedIndices()

    If iSel.Count = 1 Then
      If MsgBox("Insert Here?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
        iSelNext = iSel.Item(0) + 1
        If fInsertRow(iSelNext) Then

          grdTransect.Items(iSelNext).Selected = True
          grdTransect.Items(iSelNext).Focused = True
          grdTransect.EnsureVisible(iSelNext)

          'change to edit mode
          cmdRowEnter.Text = "E"
          cmdRowEnter.BackColor = Color.HotPink ' hot pink
          ' Read back from the selection, which at this point is the row just inserted.
          gEditRow = grdTransect.SelectedIndices.Item(0)
        Else
          MsgBox("Insert Error", , "TransIn Error")
        End If

      End If
    Else
      MsgBox("Item Not Selected")
    End If

  End Sub

  Private Sub cmSiteTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmSiteTree.Click
    If grdTransect.SelectedIndices.Count > 0 Then
      ' Stores the chosen row in the shared gEditRow before opening the site-tree form. This is
      ' the same variable that edit mode uses.
      gEditRow = grdTransect.SelectedIndices.Item(0) ' edit row for data entry if necessary, otherwise +
      frmSiteTree.Show()
    End If
  End Sub

#End Region
  Private Sub cmdParamFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdParamFile.Click
    ' The Params button and the Open Parameter File menu item both call this same loader.
    fLoadParameterFile()

  End Sub
  Private Sub cmdSetDataPath_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetDataPath.Click
    ' Folder selection happens in a separate non-modal form, which also serves the Set Data Folder
    ' menu item.
    frmDirSelect.Show()
  End Sub

  Private Sub cmdEditPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditPlot.Click
    ' The button and the Edit Plot menu item both start editing through fStartPlotEditing.
    fStartPlotEditing()
  End Sub

  Private Sub dtpDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
    ' The narrow picker acts as a drop-down button beside the date box. Its text is copied over
    ' only when focus leaves the picker and validation passes.
    txtDate.Text = dtpDate.Text
  End Sub

  Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
    fStartPlotEditing()
  End Sub

  Private Sub MenuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
    If Not fSaveData() Then
      MsgBox("error saving Transect Data")
    End If
  End Sub

  Private Sub MenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
    If MsgBox("Are You Sure You Want to Exit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
      ' Exits after the user confirms; no save is attempted here.
      Application.Exit()
    End If
  End Sub

  Private Sub MenuNewPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewPlot.Click
    If MsgBox("This will Clear All Current Values - Please Confirm.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
      ' Clears the form's text boxes through subClearTextBoxes, then empties the transect list.
      subClearTextBoxes(Me)
      grdTransect.Items.Clear()
    End If
  End Sub

  Private Sub mnuOpenParamFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenParamFile.Click
    fLoadParameterFile()
  End Sub

  Private Sub mnuSetDataPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetDataPath.Click
    frmDirSelect.Show()

  End Sub

  Private Sub menuUtil_SpeciesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuUtil_SpeciesList.Click
    frmSpList.Show()
  End Sub

  Private Sub MenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click
    frmAbout.Show()
  End Sub

  Private Sub MenuTransInHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_TransInHelp.Click
    Dim sHelpFileTI As String
    Dim sAppDataTI As String
    Dim sHelpCmd As String
    ' Get the data directory
    sAppDataTI = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ' The help file is looked for under TransIn10p inside the application data folder, not under
    ' the chosen data folder.
    sAppDataTI = sAppDataTI & "\TransIn10p"
    sHelpFileTI = sAppDataTI & "\TransIn_UG.htm"
    Try
      If IO.File.Exists(sHelpFileTI) Then
        sHelpCmd = Chr(34) & "\Windows\iexplore.exe" & Chr(34) & " " & Chr(34) & sHelpFileTI & Chr(34)
        ' Opens the browser through Shell with the quoted browser path and the quoted file as its
        ' argument. A missing file gets a message naming the folder, and any exception gets a
        ' generic message.
        Shell(sHelpCmd, AppWinStyle.NormalFocus)
      Else
        MsgBox("Sorry, help file not found in: " & sAppDataTI, , "TransIn Help")
      End If
    Catch
      MsgBox("Sorry, help file not found", , "TransIn Help")
    End Try

  End Sub

  Private Sub MenuFieldProc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_FieldProc.Click
    Dim sHelpFileTI As String
    Dim sAppDataTI As String
    Dim sHelpCmd As String

    'Find Help File
    ' Get the data directory
    sAppDataTI = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    sAppDataTI = sAppDataTI & "\TransIn10p"
    ' Same lookup and launch as TransIn Help, but for the field procedures document.
    sHelpFileTI = sAppDataTI & "\Field_Data_Collection_Procedures.htm"

    Try
      If IO.File.Exists(sHelpFileTI) Then
        sHelpCmd = Chr(34) & "\Windows\iexplore.exe" & Chr(34) & " " & Chr(34) & sHelpFileTI & Chr(34)
        Shell(sHelpCmd, AppWinStyle.NormalFocus)
      Else
        MsgBox("Sorry, help file not found in: " & sAppDataTI, , "TransIn Help")
      End If
    Catch
      MsgBox("Sorry, help file not found", , "TransIn Help")
    End Try


  End Sub

  ''' <summary>
  ''' The point box is deliberately left alone, so the current point number carries over to the next
  ''' tree.
  ''' </summary>
  Private Sub cmdClearRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearRow.Click
    ' clear the entry boxes
    'SP, DBH, CD, CP, Hght
    txtEntrySP.Text = ""
    txtEntryDBH.Text = ""
    txtEntryCD.Text = ""
    txtEntryCP.Text = ""
    txtEntryHght.Text = ""


  End Sub

  Private Sub cmdSettingsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettingsFile.Click
    ' The message appears only when loading succeeds; failures are left to fLoadSettingsFile.
    If fLoadSettingsFile() Then
      MsgBox("Settings file loaded.", , "TransIn")
    End If
  End Sub

  Private Sub mnuOpenSettingsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSettingsFile.Click
    If fLoadSettingsFile() Then
      MsgBox("Settings file loaded.", , "TransIn")
    End If
  End Sub
  Private Sub frmTransIn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


    If e.KeyCode = Keys.Up Then
    End If

    If e.KeyCode = Keys.Down Then
    End If

    If e.KeyCode = Keys.Left Then
    End If

    If e.KeyCode = Keys.Right Then
    End If

    If e.KeyCode = Keys.Enter Then
    End If

  End Sub

  Private Sub menu_Calc_Tree_Hght_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_Calc_Tree_Hght.Click
    ' Opens the same height form as a click on the HT column header.
    frmHeightCalc.Show()
  End Sub

  Private Sub menu_Fuel_Profiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_Fuel_Profiles.Click
    fAddFireProfiles()
  End Sub
End Class
