Option Strict Off
Option Explicit On
Imports System.Text.RegularExpressions

Module modTIMain
    Public Const gbDemoMode As Boolean = False
    Public Const gsVersion As String = "10.120711"
    ''' <summary>
    ''' Full path of the species parameter file last loaded by fLoadParameterFile. The same path is
    ''' shown in the form's parameter file box.
    ''' </summary>
    Public gsParamfile As String
    ''' <summary>
    ''' Path of the settings file. It stays empty until fLoadSettingsFile has read a whole file, and
    ''' fValHeaderCtrl skips header validation while it is empty.
    ''' </summary>
    Public gsSettingsFile As String
    ''' <summary>
    ''' Starting folder for the open dialogs and the folder that fSaveData writes the plot file
    ''' into. fStartPlotEditing resets it to the folder of the plot file it opens.
    ''' </summary>
    Public gsDataDirectory As String
    Public gsCurrentPlot As String
    ''' <summary>
    ''' Highest point number accepted so far by fValPoint. A reminder from gsPointFlagArray is shown
    ''' only when a point goes above this value, so entering the same point again does not repeat
    ''' the reminder.
    ''' </summary>
    Public gLastPoint As Integer
    Public gEditRow As Integer
    ''' <summary>
    ''' Matches a number: an optional minus sign, then digits with at most one dot. For example
    ''' "12", "-3" and "2.5" match, while "FWD", "-", "1..2" and an empty string do not. Every
    ''' numeric check in the module tests against this pattern before converting.
    ''' </summary>
    Public gsRegExNumPattern As String = "^-?([0-9]+\.?[0-9]*|\.[0-9]+)$"
    ''' <summary>
    ''' Settings table with one column per :field record: row 0 is the control name, 1 the type
    ''' (text, number or picklist), 2 the blank-allowed flag, 3 the minimum and 4 the maximum.
    ''' fLoadSettingsFile resizes the second dimension to the number of fields it read, and
    ''' fGetSettingIndex searches row 0.
    ''' </summary>
    Public gsSettingsArray(4, 1) As String
    ''' <summary>
    ''' Reminder text indexed by point number, filled from :pointflag records. It holds indexes 0 to
    ''' 100 at the start and grows when a record names a higher point.
    ''' </summary>
    Public gsPointFlagArray(100) As String
    'Parameter arrays
    Public gsaSpecies(,) As String
    ''' <summary>
    ''' Upper-case species code stored at the same index as its row in gsaSpecies, so Array.IndexOf
    ''' on this array returns the species serial number for a typed code.
    ''' </summary>
    Public gsaSpeciesAlpha() As String
    ''' <summary>
    ''' Group names in file order. The index of a name here is also the index of its node under the
    ''' root of the species tree built by fLoadSpeciesViewer.
    ''' </summary>
    Public gsaSpeciesGroup() As String
    ''' <summary>
    ''' Set only after a parameter file has loaded and its tree view was built. The validators use
    ''' species forms and codes only while this flag is True.
    ''' </summary>
    Public gbSpeciesLoaded As Boolean
    ''' <summary>
    ''' One row per entry column in grid order (point, species, size, crown frequency, layer,
    ''' height), each holding control name, minimum and maximum as text. These numbers apply until
    ''' subLoadTransectSettings replaces them from matching :field records, and fValidateTransect
    ''' reads the rows by the same index as its cases.
    ''' </summary>
    Friend gsaTransAttrib(,) As String = {{"Point", "0", "100"}, {"Species", "0", "1000"}, {"DBH", "0", "300"}, {"CDFreq", "0", "100"}, {"Layer", "1", "55"}, {"Height", "1", "400"}}
    ''' <summary>
    ''' Header text boxes and combo boxes gathered by subLoadControlArray. Both users of the
    ''' collection clear it first, because the fill only appends.
    ''' </summary>
    Dim colHeaderControls As New Collection
    ''' <summary>
    ''' Lets the user pick a species parameter file and loads it into gsaSpecies, gsaSpeciesAlpha
    ''' and gsaSpeciesGroup, then builds the species tree. It returns True only when the tree was
    ''' built.
    ''' </summary>
    Public Function fLoadParameterFile() As Boolean
        Dim fOK As Boolean = False
        Dim OpenFileD As New OpenFileDialog
        Dim iSerno As Integer
        If gsDataDirectory <> "" Then
            OpenFileD.InitialDirectory = gsDataDirectory
        End If
        OpenFileD.Filter = "Data (*.dat)|*.dat|All (*.*)|*.*"
        OpenFileD.FilterIndex = 1
        ' From here on, a statement that raises a runtime error is skipped and execution continues
        ' with the next statement, so a malformed record does not end the load.
        On Error Resume Next
        If OpenFileD.ShowDialog = Windows.Forms.DialogResult.OK Then
            If IO.File.Exists(OpenFileD.FileName) Then
                gsParamfile = OpenFileD.FileName
                frmTransIn.txtParamFile.Text = gsParamfile
                Dim sTemp, sForm, sCode, sDesc, sGroup As String
                'load species into array from file
                Using sr As New IO.StreamReader(gsParamfile)
                    ' The first line is only a marker check. If it does not start with 1111 the
                    ' user can still choose to load the file.
                    sTemp = sr.ReadLine
                    If Not Left(sTemp, 4) = "1111" Then
                        If MsgBox("Invalid first record, This may not be a Parameter file. Click OK to Continue Loading ", MsgBoxStyle.OkCancel, "Parameter File Error") = MsgBoxResult.Cancel Then
                            sr.Close()
                            Return fOK
                        End If
                    End If
                    ' Species read before any G record fall into the default group Species.
                    sGroup = "Species" 'default
                    ' The arrays are reset on every load. Species rows are indexed by serial
                    ' number, with room for serials 0 to 500 at the start.
                    ReDim gsaSpeciesGroup(0)
                    ReDim gsaSpecies(3, 500)
                    ReDim gsaSpeciesAlpha(500)
                    ' Records are fixed width. A line starting with end stops the read; a line
                    ' starting with G names the group for the species that follow (name in columns
                    ' 6 to 20); a line starting with a serial number is a species record, and any
                    ' other line, such as a blank one, is passed over.
                    Do While Not sr.EndOfStream
                        sTemp = sr.ReadLine
                        If Left(sTemp, 3) = "end" Then
                            Exit Do
                        ElseIf sTemp.StartsWith("G") Then
                            sGroup = Mid(sTemp, 6, 15).Trim
                            ' The group name is written into the last slot and the array then
                            ' grows by one. After n group records it therefore holds n names plus
                            ' one empty trailing slot; two G records leave a length of 3.
                            gsaSpeciesGroup(gsaSpeciesGroup.Length - 1) = sGroup
                            ReDim Preserve gsaSpeciesGroup(gsaSpeciesGroup.Length)
                        ElseIf IsNumeric(Left(sTemp, 4)) Then
                            ' Species record layout: columns 1 to 4 hold the serial number, 6 to
                            ' 20 the description, 21 to 26 the code, and 28 to 29 the value stored
                            ' in row 2 of gsaSpecies, which the validators read as the form
                            ' letter.
                            iSerno = Left(sTemp, 4)
                            sDesc = Mid(sTemp, 6, 15)
                            sCode = Trim(Mid(sTemp, 21, 6))
                            sForm = Trim(Mid(sTemp, 28, 2))
                            ' A serial above the current bound grows both arrays to exactly that
                            ' serial and keeps earlier rows; serial 620, for example, makes the
                            ' upper bound 620.
                            If iSerno > UBound(gsaSpeciesAlpha) Then
                                ReDim Preserve gsaSpecies(3, iSerno)
                                ReDim Preserve gsaSpeciesAlpha(iSerno)
                            End If
                            'else just assign value
                            gsaSpecies(0, iSerno) = sDesc
                            gsaSpecies(1, iSerno) = sCode
                            gsaSpecies(2, iSerno) = sForm
                            gsaSpecies(3, iSerno) = sGroup
                            gsaSpeciesAlpha(iSerno) = sCode.ToUpper
                        End If
                    Loop
                    ' The trailing empty slot (the only slot when there are no G records) is named
                    ' Species, unless a G record already has that name, so the default group used
                    ' by species read before any G record has a matching tree node.
                    If Array.IndexOf(gsaSpeciesGroup, "Species") = -1 Then
                        gsaSpeciesGroup(gsaSpeciesGroup.Length - 1) = "Species" 'fix for ungrouped species.
                    End If
                    sr.Close()
                    ' The species list form is created and hidden once so that its tree view
                    ' exists before fLoadSpeciesViewer fills it.
                    If My.Forms.m_frmSpList Is Nothing Then
                        frmSpList.Visible = False
                        frmSpList.Show()
                        frmSpList.Hide()
                    End If
                    ' The load counts as successful only if the tree was built, which needs at
                    ' least one species record.
                    If fLoadSpeciesViewer() Then
                        gbSpeciesLoaded = True
                        fOK = True
                        Return fOK
                    Else
                        gbSpeciesLoaded = False
                        fOK = False
                    End If
                End Using
            Else
                MsgBox("File Not Found, Species list not updated", MsgBoxStyle.Exclamation, "TransIn: Warning")
                Return fOK
            End If
        Else
            MsgBox("File Not Selected, Species list not updated", MsgBoxStyle.Exclamation, "TransIn: Warning")
        End If
        Return fOK
    End Function
    ''' <summary>
    ''' Lets the user pick a settings file and applies its records: reminder texts per point, field
    ''' rules stored in gsSettingsArray, picklist items and background colour on matching controls,
    ''' and label captions. Only after the whole file is read are the entry ranges copied into
    ''' gsaTransAttrib and gsSettingsFile set; stopping at an unknown record leaves gsSettingsFile
    ''' unchanged.
    ''' </summary>
    Public Function fLoadSettingsFile() As Boolean
        Dim fOK As Boolean = False
        Dim OpenFileD As New OpenFileDialog
        Dim sSetFile As String
        Dim iPoint, iSettingsLen As Integer
        If gsDataDirectory <> "" Then
            OpenFileD.InitialDirectory = gsDataDirectory
        End If
        OpenFileD.Filter = "Data (*.dat)|*.dat|All (*.*)|*.*"
        OpenFileD.FilterIndex = 1
        On Error Resume Next
        If OpenFileD.ShowDialog = Windows.Forms.DialogResult.OK Then
            If IO.File.Exists(OpenFileD.FileName) Then
                sSetFile = OpenFileD.FileName
                Using srSet As New IO.StreamReader(sSetFile)
                    Dim sTemp, sName, sValue, sStatus, sType, sMaxLen, sMode As String

                    'check first line for correct file name
                    sTemp = srSet.ReadLine
                    ' The file must start with :settings; otherwise the user may continue or stop.
                    If Not sTemp.StartsWith(":settings") Then
                        If MsgBox("Invalid first record, This may not be a Settings file. Click OK to Continue Loading ", MsgBoxStyle.OkCancel, "Settings File Error") = MsgBoxResult.Cancel Then
                            srSet.Close()
                            Return fOK
                        End If
                    End If
                    Do While Not srSet.EndOfStream
                        sTemp = srSet.ReadLine
                        ' Each record is comma separated, and its first field, compared in lower
                        ' case, selects the record type.
                        sMode = fParseString(sTemp, 0)
                        Select Case sMode.ToLower
                            Case ":pointflag"
                                sMaxLen = fParseString(sTemp, 1)
                                sValue = fParseString(sTemp, 2)
                                ' A record :pointflag,point,text stores the text for that point,
                                ' so :pointflag,25,Check stake sets gsPointFlagArray(25). A
                                ' non-numeric point keeps the index from the previous pointflag
                                ' record.
                                If IsNumeric(sMaxLen) Then iPoint = Int(sMaxLen)
                                If iPoint <= UBound(gsPointFlagArray) Then
                                    gsPointFlagArray(iPoint) = sValue
                                Else
                                    ' A point above the bound grows the array to that point, so
                                    ' reminders are not limited to points 0 to 100.
                                    ReDim Preserve gsPointFlagArray(iPoint)
                                    gsPointFlagArray(iPoint) = sValue
                                End If
                            Case ":field"
                                'field: element,type,required,minvalue,maxvalue
                                sName = fParseString(sTemp, 1)
                                sType = fParseString(sTemp, 2)
                                sStatus = fParseString(sTemp, 3)
                                sMaxLen = fParseString(sTemp, 4)
                                sValue = fParseString(sTemp, 5)
                                'Settings Array: Struct= name,type,status,minlen, maxlen
                                ReDim Preserve gsSettingsArray(4, iSettingsLen)
                                gsSettingsArray(0, iSettingsLen) = sName
                                gsSettingsArray(1, iSettingsLen) = sType
                                gsSettingsArray(2, iSettingsLen) = sStatus
                                gsSettingsArray(3, iSettingsLen) = sMaxLen
                                gsSettingsArray(4, iSettingsLen) = sValue
                                iSettingsLen = iSettingsLen + 1

                                ' The field name is also the name of a form control. When such a
                                ' control is found, a FALSE flag colours it Wheat, and the
                                ' picklist type on a combo box replaces its items.
                                Dim oCtrl As Control = fGetControl(frmTransIn, sName)
                                If Not oCtrl Is Nothing Then
                                    'modify color background and picklist items if indicated
                                    If sStatus.ToUpper = "FALSE" Then oCtrl.BackColor = Color.Wheat
                                    If sType.Trim = "picklist" Then
                                        If TypeOf (oCtrl) Is ComboBox Then
                                            Dim cboCtrl As ComboBox = oCtrl
                                            cboCtrl.Items.Clear()
                                            ' Picklist items start at field 6 and run until the
                                            ' first empty field. For example
                                            ' :field,cboX,picklist,TRUE,0,0,A,B gives items A and
                                            ' B, and an empty field between items ends the list
                                            ' there.
                                            Dim iArg As Integer = 6
                                            Dim sPickVal As String = fParseString(sTemp, iArg)
                                            While sPickVal <> ""
                                                cboCtrl.Items.Add(sPickVal)
                                                iArg = iArg + 1
                                                sPickVal = fParseString(sTemp, iArg)
                                            End While
                                        End If
                                    End If
                                End If
                            Case ":label"
                                ' A record :label,name,text sets a label's caption, cut to the
                                ' length held in the label's Tag or to 10 characters when the Tag
                                ' is empty. A caption of Transect Azimuth with no Tag shows as
                                ' Transect A.
                                Dim sCName As String = fParseString(sTemp, 1)
                                Dim oCtrl As Control = fGetControl(frmTransIn, sCName)
                                If Not oCtrl Is Nothing Then
                                    If TypeOf (oCtrl) Is Label Then
                                        Dim lblCtrl As Label = oCtrl
                                        Dim iLen As Integer
                                        If Not lblCtrl.Tag Is Nothing Then
                                            iLen = lblCtrl.Tag.ToString
                                        Else : iLen = 10
                                        End If
                                        Dim sCVal As String = fParseString(sTemp, 2)
                                        lblCtrl.Text = Left(sCVal, iLen)
                                    End If
                                End If
                            Case ":comment"
                                'do nothing
                            Case ""
                                'do nothing
                            Case Else
                                ' Any other record type asks whether to continue. Cancel returns
                                ' False and leaves the rules read so far in gsSettingsArray.
                                If MsgBox("Unidentfied Record in Settings File, Continue?: " & sTemp, MsgBoxStyle.OkCancel, "TransIn Warning") = MsgBoxResult.Cancel Then
                                    fLoadSettingsFile = False
                                    srSet.Close()
                                    Exit Function
                                End If
                        End Select
                    Loop
                    srSet.Close()
                    ' The ranges are copied only after the full file is read, because
                    ' subLoadTransectSettings looks each entry box up in gsSettingsArray.
                    subLoadTransectSettings()
                    fLoadSettingsFile = True
                    gsSettingsFile = sSetFile
                    frmTransIn.txtSettingsFile.Text = gsSettingsFile
                End Using
            Else
                MsgBox("File Not Found, Settings not updated", MsgBoxStyle.Exclamation, "TransIn: Warning")
                fLoadSettingsFile = False
                Exit Function
            End If
        Else
            MsgBox("File Not Selected, Settings not updated", MsgBoxStyle.Exclamation, "TransIn: Warning")
            fLoadSettingsFile = False
        End If
    End Function
    ''' <summary>
    ''' Fills each row of gsaTransAttrib with the name of its entry box and, when a :field record
    ''' has that name, with the record's minimum and maximum; rows without a record keep their
    ''' earlier values. The row order must stay point, species, size, crown frequency, layer, height
    ''' to match the cases in fValidateTransect.
    ''' </summary>
    Private Sub subLoadTransectSettings()
        Dim iIndex As Integer
        gsaTransAttrib(0, 0) = frmTransIn.txtEntryPNT.Name
        iIndex = fGetSettingIndex(frmTransIn.txtEntryPNT.Name())
        If iIndex >= 0 Then
            gsaTransAttrib(0, 1) = gsSettingsArray(3, iIndex) 'min
            gsaTransAttrib(0, 2) = gsSettingsArray(4, iIndex) 'max
        End If
        gsaTransAttrib(1, 0) = Trim(frmTransIn.txtEntrySP.Name())
        iIndex = fGetSettingIndex(frmTransIn.txtEntrySP.Name())
        If iIndex >= 0 Then
            gsaTransAttrib(1, 1) = gsSettingsArray(3, iIndex) 'min
            gsaTransAttrib(1, 2) = gsSettingsArray(4, iIndex) 'max
        End If
        gsaTransAttrib(2, 0) = Trim(frmTransIn.txtEntryDBH.Name())
        iIndex = fGetSettingIndex(frmTransIn.txtEntryDBH.Name())
        If iIndex >= 0 Then
            gsaTransAttrib(2, 1) = gsSettingsArray(3, iIndex) 'min
            gsaTransAttrib(2, 2) = gsSettingsArray(4, iIndex) 'max
        End If
        gsaTransAttrib(3, 0) = Trim(frmTransIn.txtEntryCD.Name())
        iIndex = fGetSettingIndex(frmTransIn.txtEntryCD.Name())
        If iIndex >= 0 Then
            gsaTransAttrib(3, 1) = gsSettingsArray(3, iIndex) 'min
            gsaTransAttrib(3, 2) = gsSettingsArray(4, iIndex) 'max
        End If
        gsaTransAttrib(4, 0) = Trim(frmTransIn.txtEntryCP.Name())
        iIndex = fGetSettingIndex(frmTransIn.txtEntryCP.Name())
        If iIndex >= 0 Then
            gsaTransAttrib(4, 1) = gsSettingsArray(3, iIndex) 'min
            gsaTransAttrib(4, 2) = gsSettingsArray(4, iIndex) 'max
        End If
        gsaTransAttrib(5, 0) = Trim(frmTransIn.txtEntryHght.Name())
        iIndex = fGetSettingIndex(frmTransIn.txtEntryHght.Name())
        If iIndex >= 0 Then
            gsaTransAttrib(5, 1) = gsSettingsArray(3, iIndex) 'min
            gsaTransAttrib(5, 2) = gsSettingsArray(4, iIndex) 'max
        End If
    End Sub
    ''' <summary>
    ''' After a Yes answer, appends five standard fuel profile rows at the next point after the last
    ''' grid row: FWD with sizes 1, 10 and 100, then CWD and PRO, with layers 6, 6, 6, 7 and 8.
    ''' These rows have six columns with an empty height, like every other row, and the function
    ''' returns True only when they were added.
    ''' </summary>
    Public Function fAddFireProfiles() As Boolean
        Dim fOK As Boolean = False
        Dim itmTemp As ListViewItem
        Dim listLastRec As ListView.ListViewItemCollection = frmTransIn.grdTransect.Items
        Dim sPoint As String
        If listLastRec.Count > 0 Then
            itmTemp = listLastRec(listLastRec.Count - 1)
            sPoint = itmTemp.SubItems(0).Text 'get point from last row in table
            ' The next point is the last row's point plus one, so 12 gives 13. Str puts a leading
            ' space before positive numbers, which Trim removes.
            sPoint = Trim(Str(CInt(sPoint) + 1))
        Else
            ' An empty grid starts the profile rows at point 1.
            sPoint = "1"
        End If
        'then add points for routine fuel profiles at the end of the plot 
        If MsgBox("Do you want to add Fuel Profile Records?", MsgBoxStyle.YesNo, "TransIn") = MsgBoxResult.Yes Then
            itmTemp = New ListViewItem(sPoint)
            itmTemp.SubItems.Add("FWD")
            itmTemp.SubItems.Add("1")
            itmTemp.SubItems.Add("0")
            itmTemp.SubItems.Add("6")
            itmTemp.SubItems.Add("")
            frmTransIn.grdTransect.Items.Add(itmTemp)
            itmTemp = New ListViewItem(sPoint)
            itmTemp.SubItems.Add("FWD")
            itmTemp.SubItems.Add("10")
            itmTemp.SubItems.Add("0")
            itmTemp.SubItems.Add("6")
            itmTemp.SubItems.Add("")
            frmTransIn.grdTransect.Items.Add(itmTemp)
            itmTemp = New ListViewItem(sPoint)
            itmTemp.SubItems.Add("FWD")
            itmTemp.SubItems.Add("100")
            itmTemp.SubItems.Add("0")
            itmTemp.SubItems.Add("6")
            itmTemp.SubItems.Add("")
            frmTransIn.grdTransect.Items.Add(itmTemp)
            itmTemp = New ListViewItem(sPoint)
            itmTemp.SubItems.Add("CWD")
            itmTemp.SubItems.Add("")
            itmTemp.SubItems.Add("0")
            itmTemp.SubItems.Add("7")
            itmTemp.SubItems.Add("")
            frmTransIn.grdTransect.Items.Add(itmTemp)
            itmTemp = New ListViewItem(sPoint)
            itmTemp.SubItems.Add("PRO")
            itmTemp.SubItems.Add("")
            itmTemp.SubItems.Add("0")
            itmTemp.SubItems.Add("8")
            itmTemp.SubItems.Add("")
            frmTransIn.grdTransect.Items.Add(itmTemp)
            fOK = True
        End If
        Return fOK
    End Function
    ''' <summary>
    ''' When validation is switched on, checks the six entry boxes in grid order and stops at the
    ''' first value that fails, returning False. With validation off it returns True without any
    ''' checks.
    ''' </summary>
    Public Function fValidateTransect() As Boolean
        Dim fOK As Boolean
        Dim sTestval(5) As String
        Dim iMin, iMax As Integer
        If frmTransIn.chkValidation.Checked = True Then 'validate only if validation checked
            fValidateTransect = False
            'New approach - simpler to just check values in text box
            sTestval(0) = Trim(frmTransIn.txtEntryPNT.Text) 'Point
            sTestval(1) = Trim(frmTransIn.txtEntrySP.Text) 'Species
            sTestval(2) = Trim(frmTransIn.txtEntryDBH.Text) 'DBH
            sTestval(3) = Trim(frmTransIn.txtEntryCD.Text) 'crown diameter
            sTestval(4) = Trim(frmTransIn.txtEntryCP.Text) ' Crown Position 
            sTestval(5) = Trim(frmTransIn.txtEntryHght.Text) 'Height

            Dim iSp As Integer
            Dim sMessage As String = ""
            ' The species index found in the species step is kept in iSp and passed to every later
            ' step, so the species check must stay before size, crown, layer and height.
            For iTEntry As Integer = 0 To sTestval.GetUpperBound(0) 'has to be 6 or less to be good
                ' Minimum and maximum are stored as text and converted to Integer here; Option
                ' Strict Off allows the implicit conversion.
                iMin = gsaTransAttrib(iTEntry, 1) 'get min & max of transect item from settings array
                iMax = gsaTransAttrib(iTEntry, 2)
                'evaluate each item based on the longcode of the previous entry
                Select Case iTEntry
                    Case 0 'Point
                        fOK = fValPoint(sTestval(iTEntry), iMin, iMax) 'call this function to hold last point and show point comments
                    Case 1 'Species/LC code
                        iSp = fValSpecies(sTestval(iTEntry), iMin, iMax)
                        ' fValSpecies returns -1 for a rejected code. An accepted code that is not
                        ' in the list comes back as -9, which passes this test but gives the later
                        ' validators no form.
                        If iSp <> -1 Then fOK = True Else fOK = False
                    Case 2 'DBH
                        fOK = fValDBH(sTestval(iTEntry), iSp, iMin, iMax)
                    Case 3 'crown diameter
                        fOK = fValCrownDiameter(sTestval(iTEntry), iSp, iMin, iMax)
                    Case 4 'Crown Position
                        ' The layer step uses the fixed ranges inside fValCrownPosition rather
                        ' than the settings range.
                        fOK = fValCrownPosition(sTestval(iTEntry), iSp)
                    Case 5 'height
                        fOK = fValHeight(sTestval(iTEntry), iSp, iMin, iMax)
                End Select
                If Not fOK Then
                    fValidateTransect = False
                    Exit Function
                Else
                    fValidateTransect = True
                End If
            Next iTEntry
        Else
            fValidateTransect = True
        End If
    End Function
    ''' <summary>
    ''' Accepts a point when it is numeric and within range; a non-empty transect point count in
    ''' cboTransectPoints replaces the maximum. A newly higher point updates gLastPoint and, when
    ''' reminders are on, first shows that point's reminder. For example, with gLastPoint at 4,
    ''' entering 5 shows the reminder for 5, and entering 5 again shows nothing.
    ''' </summary>
    Public Function fValPoint(ByVal sPointNum As String, ByVal iMinPoint As Integer, ByVal iMaxPoint As Integer) As Boolean
        Dim iPoint As Integer
        Dim reg As New Regex(gsRegExNumPattern)
        If reg.IsMatch(sPointNum) Then
            iPoint = CInt(sPointNum)
            'If the point value > max point in entry box then use that as max
            If frmTransIn.cboTransectPoints.Text <> "" Then
                iMaxPoint = frmTransIn.cboTransectPoints.Text
            End If
            ' fValidateNum lets the user accept an out-of-range value, and such a point is still
            ' recorded as the new highest point.
            If fValidateNum(sPointNum, "Point", iMinPoint, iMaxPoint, False) = True Then
                fValPoint = True 'Value is good
                If CDbl(sPointNum) > gLastPoint Then
                    If frmTransIn.chkReminders.Checked Then fPointMessage(sPointNum)
                    gLastPoint = CInt(sPointNum) 'update last point and displahy message
                End If
            Else : fValPoint = False
            End If 'else return value and fOK is true
        Else : fValPoint = False
            MsgBox("Non-Numeric Point Number: " & sPointNum, MsgBoxStyle.OkOnly, "TransIn Error")
        End If
    End Function
    ''' <summary>
    ''' Shows the reminder for a point when one is stored and it is not blank. Points beyond the end
    ''' of gsPointFlagArray are passed over without a message, and the function always returns True.
    ''' </summary>
    Public Function fPointMessage(ByVal sInpoint As String) As Boolean
        Dim iPoint As Integer
        iPoint = CInt(sInpoint)
        If iPoint <= UBound(gsPointFlagArray) Then
            'allow validation range to exceed length of flag array
            If Not gsPointFlagArray(iPoint) Is Nothing Then
                If gsPointFlagArray(iPoint).Trim <> "" Then
                    MsgBox(gsPointFlagArray(iPoint), MsgBoxStyle.OkOnly, "Point:" & sInpoint & " Reminder")
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns the species serial for a known code, -9 for a code accepted without a match, or -1
    ''' when the value is rejected. Numbers are checked against the loaded list, or against the
    ''' range when no list is loaded. Text is looked up by code without regard to case, and any text
    ''' is accepted as -9 when no list is loaded.
    ''' </summary>
    Public Function fValSpecies(ByVal sInputValue As String, ByVal iMinSpecies As Integer, ByVal iMaxSpecies As Integer) As Integer
        Dim iSpeciesIdx As Integer = -1
        Dim iSpecies As Integer
        Dim reg As New Regex(gsRegExNumPattern)
        If reg.IsMatch(sInputValue) Then
            iSpecies = CInt(sInputValue)
            If gbSpeciesLoaded Then  'If LC codes are loaded then ensure code is listed
                ' Unfilled species slots are Nothing, which VB compares as equal to an empty
                ' string, so a serial with no record, like one outside the array, is reported as
                ' not in the list.
                If iSpecies < 0 OrElse iSpecies > UBound(gsaSpecies, 2) OrElse gsaSpecies(1, iSpecies) = "" Then
                    MsgBox("Species Code # Not In List: " & sInputValue, MsgBoxStyle.OkOnly, "TransIn Error")
                Else : iSpeciesIdx = iSpecies
                End If
            Else
                'else accept numbers if within range
                If fValidateNum(sInputValue, "Species", iMinSpecies, iMaxSpecies, False) = True Then
                    iSpeciesIdx = iSpecies 'Value is good
                Else : MsgBox("Species Code # Not In Range: " & iMinSpecies & "-" & iMaxSpecies, MsgBoxStyle.OkOnly, "TransIn Error")
                End If
            End If
        ElseIf gbSpeciesLoaded Then 'check for longcode match if in array
            ' The input is upper-cased to match gsaSpeciesAlpha, so fwd finds the FWD row and
            ' returns that row's serial.
            iSpecies = Array.IndexOf(gsaSpeciesAlpha, sInputValue.ToUpper)
            If iSpecies = -1 Then
                ' The user can keep a code that is not in the list. The value -9 marks it, so the
                ' fOK test in fValidateTransect still passes while later checks find no form.
                If MsgBox("Species Code Not In List. Do you want to accept this code?> " & sInputValue, MsgBoxStyle.YesNo, "TransIn Error") = MsgBoxResult.Yes Then
                    iSpeciesIdx = -9
                Else
                    iSpeciesIdx = -1
                End If
            Else
                iSpeciesIdx = iSpecies
            End If
        Else 'if not in list and not a value then accept the value.13 character limit
            iSpeciesIdx = -9
        End If
        Return iSpeciesIdx
    End Function
    ''' <summary>
    ''' Checks the size value against the species form. Forms C and H need a number in range and
    ''' reject a blank. Form B with code FWD accepts a blank or only 1, 10 or 100, and other B codes
    ''' pass. Anything else, including no loaded list, accepts a blank or a number in range. For
    ''' example FWD with 50 is rejected and FWD with 10 is accepted.
    ''' </summary>
    Public Function fValDBH(ByVal sInputValue As String, ByVal iSpeciesIdx As Integer, ByVal iMinDBH As Integer, ByVal iMaxDBH As Integer) As Boolean
        fValDBH = False
        Dim reg As New Regex(gsRegExNumPattern)
        If reg.IsMatch(sInputValue) Or sInputValue = "" Then
            'get form and litter code from iSpeciesIdx
            Dim sForm, sLongcode As String
            ' A negative index (-1 or -9) or an unloaded list leaves form and code empty, which
            ' selects the Case Else branch.
            If gbSpeciesLoaded And iSpeciesIdx >= 0 Then
                sForm = Trim(gsaSpecies(2, iSpeciesIdx))
                sLongcode = Trim(gsaSpecies(1, iSpeciesIdx))
            Else
                sForm = ""
                sLongcode = ""
            End If
            'If form is shrub-herb or tree check as numeric, else allow trace or RGSE
            Select Case sForm
                Case "C", "H"
                    If fValidateNum(sInputValue, "DBH", iMinDBH, iMaxDBH, False) = True Then
                        fValDBH = True
                    Else : fValDBH = False
                        MsgBox("DBH Value Blank or Not in Range: " & iMinDBH & "-" & iMaxDBH, MsgBoxStyle.OkOnly, "TransIn Error")
                    End If
                Case "B" 'check for code FWD allowed value 1,10,100
                    If Trim(sLongcode) = "FWD" Then
                        If sInputValue = "" Then
                            fValDBH = True
                        ElseIf CInt(sInputValue) = 100 Or CInt(sInputValue) = 10 Or CInt(sInputValue) = 1 Then
                            fValDBH = True
                        Else : fValDBH = False
                            MsgBox("Invalid DBH/Size for FWD:" & sInputValue, MsgBoxStyle.OkOnly, "TransIn Error")
                        End If
                    Else : fValDBH = True 'no check needed
                    End If
                Case Else 'if trace or rgse then need to check for numeric range as DBH
                    If fValidateNum(sInputValue, "DBH", iMinDBH, iMaxDBH, True) = True Then
                        fValDBH = True
                    Else
                        fValDBH = False
                        MsgBox("DBH Value Not in Range: " & iMinDBH & "-" & iMaxDBH, MsgBoxStyle.OkOnly, "TransIn Error")
                    End If
            End Select
        Else
            MsgBox("Invalid Text in DBH Field: " & sInputValue, MsgBoxStyle.OkOnly, "TransIn Error")
            fValDBH = False
        End If
    End Function
    ''' <summary>
    ''' Checks crown diameter or frequency using the species form. Forms C and H call fValidateNum
    ''' with blanks refused, other forms allow a blank, and a message is shown when the range check
    ''' fails. Text that does not match the number pattern gets a message and returns False.
    ''' </summary>
    Public Function fValCrownDiameter(ByRef sInputValue As String, ByRef iSpeciesIdx As Integer, ByVal iMinCD As Integer, ByVal iMaxCD As Integer) As Boolean

        fValCrownDiameter = False
        Dim reg As New Regex(gsRegExNumPattern)
        If reg.IsMatch(sInputValue) Or sInputValue = "" Then
            'form is required to process, T - is TRACE subst for T,R,G,S allowed for list not in .dat file
            Dim sForm As String
            If gbSpeciesLoaded And iSpeciesIdx >= 0 Then
                sForm = Trim(gsaSpecies(2, iSpeciesIdx))
            Else
                sForm = ""
            End If
            'If form is shrub-herb or tree check as numeric, else allow trace or RGSE
            Select Case sForm
                Case "C", "H"
                    If fValidateNum(sInputValue, "CrownDia", iMinCD, iMaxCD, False) = True Then
                        fValCrownDiameter = True
                    Else : fValCrownDiameter = False
                        MsgBox("Crown Diameter Blank or Out of Range: " & iMinCD & "-" & iMaxCD, MsgBoxStyle.OkOnly, "TransIn Error")
                    End If
                Case Else 'if trace or rgse then need to check for numeric range as DBH
                    If fValidateNum(sInputValue, "CrownDia", iMinCD, iMaxCD, True) = True Then
                        fValCrownDiameter = True
                    Else
                        fValCrownDiameter = False
                        MsgBox("Crown Diameter Out of Range: " & iMinCD & "-" & iMaxCD, MsgBoxStyle.OkOnly, "TransIn Error")
                    End If
            End Select
        Else : MsgBox("Non-number Crown Diameter/Freq: " & sInputValue, MsgBoxStyle.OkOnly, "TransIn Error")
            fValCrownDiameter = False
        End If
    End Function
    ''' <summary>
    ''' Checks the layer or crown position code against fixed rules for the species form. The value
    ''' is made positive first, 9 (trace) is accepted for every form, and a blank or non-numeric
    ''' value is refused.
    ''' </summary>
    Public Function fValCrownPosition(ByRef sInputValue As String, ByRef iSpeciesIdx As Integer) As Boolean
        'Form is required to process but if using litter code then code type is required to do more complex error checks
        'form, litter , description - 
        Dim iCP, iCPDC, iMinCP, iMaxCP, iMinDC, iMaxDC As Integer
        iMinCP = 0
        iMaxCP = 55
        iMinDC = 0
        iMaxDC = 9
        fValCrownPosition = False
        Dim reg As New Regex(gsRegExNumPattern)
        If reg.IsMatch(sInputValue) Then
            Dim sForm, sLongcode As String
            ' Math.Abs turns -24 into 24, so a leading minus sign does not change which rule
            ' applies.
            iCP = Math.Abs(CInt(sInputValue)) 'may have absolute value issue if starting value is decay class? if la is negative
            If gbSpeciesLoaded And iSpeciesIdx >= 0 Then
                sForm = Trim(gsaSpecies(2, iSpeciesIdx))
                sLongcode = Trim(gsaSpecies(1, iSpeciesIdx))
            Else
                sForm = ""
                sLongcode = ""
            End If
            If iCP <> 9 Then ' Put code for trace first: CP = 9
                'check CP based on form - Put most common form first if possible
                Select Case sForm
                    Case "C", "H"
                        ' For tree forms C and H a single digit must be 1 to 3; 0 is accepted
                        ' after a trace notice.
                        If iCP < 10 Then 'check single digit crown positions for trees - not DC2 through DC5.
                            If iCP >= 1 And iCP <= 3 Then
                                fValCrownPosition = True
                            ElseIf iCP = 0 Then
                                MsgBox("Entering Trace Element CP = 0 ", , "TransIn Notice") : fValCrownPosition = True
                            Else : MsgBox("Valid CP for Trees: 1-3:" & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                            End If
                        ElseIf iCP <= 35 Then 'Check CP & decay class and range. If valid then clear decay class for follwoing processing of the Cp code
                            ' A two-digit code is read as crown position followed by decay class.
                            ' Str(24) is " 24", so the last character gives decay class 4 and the
                            ' first digit after trimming gives position 2, which is accepted. Code
                            ' 21 fails because decay class 1 is outside 2 to 5, and codes above 35
                            ' fail outright.
                            iCPDC = Right(Str(iCP), 1)
                            iCP = Left(Trim(Str(iCP)), 1)
                            If iCP >= 1 And iCP <= 3 And (iCPDC >= 2 And iCPDC <= 5) Then
                                fValCrownPosition = True
                            Else : MsgBox("Valid CP for Trees are: 1-3 with Decay Class 2-5" & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                            End If
                        Else : MsgBox("Valid CP for Trees are: 1-3 with Decay Class 2-5" & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                        End If
                    ' Forms S, G, F and A accept positions 3 and 4, or 0 after a trace notice.
                    Case "S", "G", "F", "A"
                        If iCP >= 3 And iCP <= 4 Then
                            fValCrownPosition = True
                        ElseIf iCP = 0 Then
                            MsgBox("Entering Trace Element CP = 0 ", , "TransIn Notice") : fValCrownPosition = True
                        Else : MsgBox("Valid CP Range for Shrub and Herbaceous:[3,4] " & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                        End If
                    ' Form B is checked by code: FWD accepts 5 or 6; CWD accepts 5, 7, 51 to 55 or
                    ' 71 to 75; LIT and PRO accept 5 or 8; any other B code accepts 5 or 0.
                    Case "B" 'Check for specific litter types FWD, CWD, LIT, Barren
                        Select Case Trim(sLongcode) 'note litter has standard fine and course definition
                            Case "FWD" 'set as default. Note That Value can be CP = 0
                                If iCP >= 5 And iCP <= 6 Then
                                    fValCrownPosition = True
                                Else : MsgBox("Valid CP Range for FWD:[5,6] " & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                                End If
                            Case "CWD"
                                ' And binds tighter than Or, so this reads as 5, 7, 51 through 55,
                                ' or 71 through 75. For example 53 passes and 56 fails.
                                If iCP = 5 Or iCP = 7 Or iCP >= 51 And iCP <= 55 Or iCP >= 71 And iCP <= 75 Then
                                    fValCrownPosition = True
                                Else : MsgBox("Valid CP Values for CWD:[5,7] " & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                                End If
                            Case "LIT", "Pro", "PRO" 'changex to allow code = 8
                                If iCP = 5 Or iCP = 8 Then
                                    fValCrownPosition = True
                                Else : MsgBox("Valid CP Values for LIT:[5,8] " & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                                End If
                            Case Else
                                If iCP = 5 Or iCP = 0 Then
                                    fValCrownPosition = True 'otherwise it is probable barren (water,snow, ice)
                                Else : MsgBox("Valid CP for Barren:[5] " & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                                End If
                        End Select
                    ' Form U accepts 5, or 0 after a trace notice.
                    Case "U" 'Manmade with code 5 allowed
                        If iCP = 5 Then
                            fValCrownPosition = True
                        Else
                            If iCP = 0 Then
                                MsgBox("Entering Trace Element CP = 0 ", , "TransIn Notice") : fValCrownPosition = True
                            Else : MsgBox("Valid CP Values for Urban Codes:[5] " & iCP, MsgBoxStyle.OkOnly, "TransIn Error") : fValCrownPosition = False
                            End If
                        End If
                    ' With no form (an unknown code, -9 or no loaded list) the value is only range
                    ' checked against 0 to 55, and the user may accept an out-of-range value.
                    Case Else 'if trace or rgse then allow recheck as cp
                        'I am assuming that the frace could be a layer if the form was from a character code.
                        'if trace or rgse then need to check for numeric range as DBH
                        If fValidateNum(sInputValue, "Layer", iMinCP, iMaxCP, True) = True Then
                            fValCrownPosition = True
                        Else : fValCrownPosition = False
                            MsgBox("Layer Out of Range: " & iMinCP & "-" & iMaxCP, MsgBoxStyle.OkOnly, "TransIn Error")
                        End If
                End Select
            Else : fValCrownPosition = True
            End If
        Else
            MsgBox("Blank or Non-Numeric Crown Position Value" & sInputValue, MsgBoxStyle.OkOnly, "TransIn Error")
            fValCrownPosition = False
        End If
    End Function
    ''' <summary>
    ''' Checks height using the species form in the same way as crown diameter. Forms C and H refuse
    ''' a blank, other forms allow one, and fValidateNum performs the range check. Text that does
    ''' not match the number pattern gets a message and returns False.
    ''' </summary>
    Public Function fValHeight(ByRef sInputValue As String, ByRef iSpeciesIdx As Integer, ByVal iMinHT As Integer, ByVal iMaxHT As Integer) As Boolean

        fValHeight = False
        Dim reg As New Regex(gsRegExNumPattern)
        If reg.IsMatch(sInputValue) Or sInputValue = "" Then
            'form is required to process, T - is TRACE subst for T,R,G,S allowed for list not in .dat file
            Dim sForm As String
            If gbSpeciesLoaded And iSpeciesIdx >= 0 Then
                sForm = Trim(gsaSpecies(2, iSpeciesIdx))
            Else
                sForm = ""
            End If
            'If form is shrub-herb or tree check as numeric, else allow trace or RGSE
            Select Case sForm
                Case "C", "H"
                    If fValidateNum(sInputValue, "Height", iMinHT, iMaxHT, False) = True Then
                        fValHeight = True
                    Else : fValHeight = False
                        MsgBox("Height is Blank or Out of Range: " & iMinHT & "-" & iMaxHT, MsgBoxStyle.OkOnly, "TransIn Error")
                    End If
                Case Else 'if trace or rgse then need to check for numeric range as DBH
                    If fValidateNum(sInputValue, "Height", iMinHT, iMaxHT, True) = True Then
                        fValHeight = True
                    Else
                        fValHeight = False
                        MsgBox("Height Out of Range: " & iMinHT & "-" & iMaxHT, MsgBoxStyle.OkOnly, "TransIn Error")
                    End If
            End Select
        Else
            MsgBox("Non-number Height: " & sInputValue, MsgBoxStyle.OkOnly, "TransIn Error")
            fValHeight = False
        End If
    End Function
    ''' <summary>
    ''' Refuses text that contains a comma. Saved rows and header lines are split on every comma by
    ''' fParseString when the file is read back, so a comma would shift every later field.
    ''' </summary>
    Public Function fCheckComma(ByRef sInputValue As String) As Boolean
        If InStr(sInputValue, ",", CompareMethod.Text) = 0 Then 'note that for .csv file structure a comma in the text is not allowed
            fCheckComma = True
        Else
            MsgBox("Comma in text field is not allowed: " & sInputValue, MsgBoxStyle.OkOnly, "TransIn Error")
            fCheckComma = False
        End If
    End Function
    ''' <summary>
    ''' Checks that a value matches the number pattern and that its absolute value lies between the
    ''' minimum and maximum, inclusive; for an out-of-range value the user is asked, and Yes accepts
    ''' it. A blank is accepted only when bBlankOK is set, and other non-matching text gets a
    ''' message and False. For example -12 with range 0 to 10 becomes 12 and prompts, while 7
    ''' passes.
    ''' </summary>
    Public Function fValidateNum(ByRef sInputValue As String, ByRef sValueName As String, ByVal iMinValue As Short, ByVal iMaxValue As Integer, ByRef bBlankOK As Boolean) As Boolean
        'Validates single entry as to min and max value and allows blank if bBlankOK
        Dim dInputVal As Double
        fValidateNum = False 'initialize value
        Dim reg As New Regex(gsRegExNumPattern)
        If reg.IsMatch(sInputValue) Then
            ' Because the absolute value is taken, a minus sign never fails the range check.
            dInputVal = Math.Abs(Val(sInputValue))
            If dInputVal > iMaxValue Or dInputVal < iMinValue Then
                If MsgBox(sValueName & " Error (" & iMinValue & "-" & iMaxValue & ") " & sInputValue & vbCrLf & "Do you want to Accept this Value?", vbYesNo, "TransIn Error") = vbNo Then
                    fValidateNum = False
                Else : fValidateNum = True
                End If
            Else
                fValidateNum = True
            End If
        ElseIf Trim(sInputValue) = "" And bBlankOK Then
            fValidateNum = True 'no error
        Else : MsgBox("Blank or Non-Numeric " & sValueName & " Value: " & sInputValue, MsgBoxStyle.Exclamation, "TransIn Error")
            fValidateNum = False
        End If
    End Function
    ''' <summary>
    ''' Checks every header text box and combo box that has a :field record. Non-blank text and
    ''' picklist values must contain no comma, non-blank numbers must pass fValidateNum with the
    ''' record's minimum and maximum, and blanks are allowed only when the record's flag is TRUE. It
    ''' stops at the first failure and returns False; controls without a record pass.
    ''' </summary>
    Public Function fValHeaderCtrl(ByVal objContainer As Control) As Boolean
        'get name and check to make sure all required entries are present when adding from a blank form
        'does not check for good data values - just that entries are not blank
        'hard code type:.Text1023,TEXT,yes,10,23.
        'Number: text,number,500,1,1,, maxlen,minval,defval,checknum
        'text: text,text,100,TRUE
        Dim ctlTemp As Control
        Dim cboTemp As ComboBox
        Dim txtTemp As TextBox
        Dim fOK As Boolean = False
        Dim sName, sValue As String
        Dim iMax, iMin As Integer
        ' Without a settings file there are no rules, so the check is skipped after a warning and
        ' True is returned.
        If gsSettingsFile = "" Then
            MsgBox("Settings file not defined - Validation will be skipped. Turn off Validation if you do not want to see this message", MsgBoxStyle.OkOnly, "TransIn Warning")
            fOK = True
            Return fOK
        End If
        ' The collection is rebuilt on every call so that it matches the controls currently on the
        ' form.
        colHeaderControls.Clear()
        subLoadControlArray(frmTransIn)
        For Each ctlTemp In colHeaderControls
            'get values from object and update type array from settings
            sName = ctlTemp.Name
            If TypeOf ctlTemp Is TextBox Then
                txtTemp = ctlTemp
                sValue = Trim(txtTemp.Text)
            ElseIf TypeOf ctlTemp Is ComboBox Then
                cboTemp = ctlTemp
                sValue = Trim(cboTemp.Text)
            Else
                fOK = False
                GoTo EndFunction
            End If
            Dim iIdx As Integer = fGetSettingIndex(sName)
            If iIdx = -1 Then
                fOK = True 'no settings no check
            Else
                ' The flag in row 2 is passed to fValidateNum as its Boolean blank flag, so its
                ' text is converted to Boolean on that call.
                Dim sType As String = gsSettingsArray(1, iIdx)
                Dim sBlank As String = gsSettingsArray(2, iIdx)
                ' Minimum and maximum keep their values from the previous control when this
                ' record's fields are not numeric.
                If IsNumeric(gsSettingsArray(3, iIdx)) Then iMin = gsSettingsArray(3, iIdx)
                If IsNumeric(gsSettingsArray(4, iIdx)) Then iMax = gsSettingsArray(4, iIdx)
                If sValue.Length <> 0 Then
                    If sType = "text" Or sType = "picklist" Then
                        If fCheckComma(sValue) Then
                            fOK = True 'no error on input, continue and set fOk = True
                        Else : fOK = False
                            GoTo EndFunction  'Returns False as no text character
                        End If
                    ElseIf sType = "number" Then
                        'else if type = number function to parse and validate min/max
                        'pass by reference !! careful
                        If fValidateNum(sValue, sName, iMin, iMax, sBlank) Then
                            fOK = True
                        Else : fOK = False
                            GoTo EndFunction 'Returns fOK as validation false that value is good.
                        End If
                    End If
                Else
                    'else if value is blank
                    'sBlank from settings file indicates if a blank is allowed for the field
                    If sBlank.ToUpper = "TRUE" Then 'if true blank is ok
                        fOK = True
                    Else
                        'It is not valid.
                        MsgBox("Blank value not allowed in " & sName, MsgBoxStyle.OkOnly, "Data Error")
                        fOK = False
                        ' Focus moves to the blank control so the user can fill it in before
                        ' saving again.
                        ctlTemp.Focus()
                        GoTo EndFunction
                    End If
                End If
            End If
        Next
EndFunction:
        ' The result is that of the last control checked; when no header controls were collected
        ' it stays False.
        Return fOK
    End Function
    ''' <summary>
    ''' Adds the nine layer codes with their names to the canopy position combo box. Items are
    ''' appended, so a second call lists each code twice. Codes 5 to 9 are the ones
    ''' fValCrownPosition expects for surface, woody debris, fuel bed and trace.
    ''' </summary>
    Public Function fLoadCanopyPosValues() As Boolean
        frmTransIn.cboCanopyPos.Items.Add("1 Overstory Tree") 'change to combo box load
        frmTransIn.cboCanopyPos.Items.Add("2 Subordinate Tree")
        frmTransIn.cboCanopyPos.Items.Add("3 Intermediate Veg")
        frmTransIn.cboCanopyPos.Items.Add("4 Ground Veg")
        frmTransIn.cboCanopyPos.Items.Add("5 Surface")
        frmTransIn.cboCanopyPos.Items.Add("6 Fine WD")
        frmTransIn.cboCanopyPos.Items.Add("7 Course WD")
        frmTransIn.cboCanopyPos.Items.Add("8 FuelBed")
        frmTransIn.cboCanopyPos.Items.Add("9 Trace")
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the species tree: a root node, then one child per entry in gsaSpeciesGroup in array
    ''' order, then each species with a description under its group's node. Each species node is
    ''' labelled with its description followed by its code. The function returns False with a
    ''' message when no species record was loaded.
    ''' </summary>
    Public Function fLoadSpeciesViewer() As Boolean
        Dim iSpecies As Integer
        Dim sGroup As String
        Dim sTemp As String
        Dim childNode As System.Windows.Forms.TreeNode

        If Array.Exists(gsaSpeciesAlpha, Function(sCode) sCode <> "") Then 'Check if any species record was loaded - if none then code load failed.
            'add species to treeview - grouped by controlled forms but only one node for free form from FORMLookupName()
            frmSpList.trvSpecies.BeginUpdate()
            frmSpList.trvSpecies.Nodes.Clear()
            Dim rootNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Species")
            ' Group nodes are added in array order so that Array.IndexOf on gsaSpeciesGroup gives
            ' the node index used below.
            For Each sGroup In gsaSpeciesGroup
                rootNode.Nodes.Add(sGroup)
            Next
            For iSpecies = 0 To UBound(gsaSpecies, 2)
                ' Serials with no record have no description and get no node.
                If gsaSpecies(0, iSpecies) = "" Then GoTo next_iSpecies
                sTemp = gsaSpecies(0, iSpecies) & " " & gsaSpecies(1, iSpecies)
                sGroup = gsaSpecies(3, iSpecies)
                childNode = New System.Windows.Forms.TreeNode(sTemp)
                ' Tag holds the species serial, which is the index of the species' row in
                ' gsaSpecies.
                childNode.Tag = iSpecies 'pass pointer from iSpecies via index to parent nodes
                'one point that might be more efficient is to set a size limit to the dta structure to avoid all the garbage collection
                rootNode.Nodes(Array.IndexOf(gsaSpeciesGroup, sGroup)).Nodes.Add(childNode)
next_iSpecies:
            Next
            frmSpList.trvSpecies.Nodes.Add(rootNode)
            frmSpList.trvSpecies.EndUpdate()
            fLoadSpeciesViewer = True
            ' The species figure is the upper bound of gsaSpecies, that is the highest serial, so
            ' it includes slots that have no record.
            MsgBox("Loaded " & rootNode.Nodes.Count & " Groups and " & UBound(gsaSpecies, 2) & "Species", , "TransIn: Message")
        Else
            fLoadSpeciesViewer = False
            MsgBox("No Species Codes Loaded into Help - Parameter File Error", MsgBoxStyle.OkOnly, "TransIn: Warning")
        End If
    End Function
    ''' <summary>
    ''' Appends a row built from the six trimmed entry boxes in grid column order: point, species,
    ''' size, crown frequency, layer, height.
    ''' </summary>
    Public Function fAddRow() As Boolean
        Dim itmTemp As ListViewItem
        fAddRow = False
        'load data into the list 
        itmTemp = New ListViewItem(Trim(frmTransIn.txtEntryPNT.Text))
        itmTemp.SubItems.Add(Trim(frmTransIn.txtEntrySP.Text))
        itmTemp.SubItems.Add(Trim(frmTransIn.txtEntryDBH.Text))
        itmTemp.SubItems.Add(Trim(frmTransIn.txtEntryCD.Text))
        itmTemp.SubItems.Add(Trim(frmTransIn.txtEntryCP.Text))
        itmTemp.SubItems.Add(Trim(frmTransIn.txtEntryHght.Text))
        frmTransIn.grdTransect.Items.Add(itmTemp)
        fAddRow = True
    End Function
    ''' <summary>
    ''' Inserts a row holding only the entry point number and five empty columns at the given index,
    ''' pushing that row and the ones after it down. A negative index means no row is selected and
    ''' shows a message.
    ''' </summary>
    Public Function fInsertRow(ByVal iEditItem As Integer) As Boolean
        Dim itmTemp As ListViewItem
        fInsertRow = False
        If iEditItem >= 0 Then
            'Insert a new row
            itmTemp = New ListViewItem(frmTransIn.txtEntryPNT.Text)
            itmTemp.SubItems.Add("")
            itmTemp.SubItems.Add("")
            itmTemp.SubItems.Add("")
            itmTemp.SubItems.Add("")
            itmTemp.SubItems.Add("")
            frmTransIn.grdTransect.Items.Insert(iEditItem, itmTemp)
            fInsertRow = True
        Else
            MsgBox("Position Item Not Selected in List", MsgBoxStyle.OkOnly, "TransIn Error")
            fInsertRow = False
        End If
    End Function
    ''' <summary>
    ''' Replaces the row at the given index with the untrimmed entry box values, removing it and
    ''' inserting the new item at the same index so the row order is kept. An index outside the grid
    ''' shows a message.
    ''' </summary>
    Public Function fReplaceRow(ByVal iEditItem As Integer) As Boolean
        Dim itmTemp As ListViewItem
        fReplaceRow = False
        If iEditItem >= 0 And iEditItem < frmTransIn.grdTransect.Items.Count Then
            itmTemp = New ListViewItem(frmTransIn.txtEntryPNT.Text)
            itmTemp.SubItems.Add(frmTransIn.txtEntrySP.Text)
            itmTemp.SubItems.Add(frmTransIn.txtEntryDBH.Text)
            itmTemp.SubItems.Add(frmTransIn.txtEntryCD.Text)
            itmTemp.SubItems.Add(frmTransIn.txtEntryCP.Text)
            itmTemp.SubItems.Add(frmTransIn.txtEntryHght.Text)
            'Remove then add the item.
            Dim oItemToRemove As ListViewItem = frmTransIn.grdTransect.Items(iEditItem)
            frmTransIn.grdTransect.Items.Remove(oItemToRemove)
            frmTransIn.grdTransect.Items.Insert(iEditItem, itmTemp)
            fReplaceRow = True
        Else
            MsgBox("Edit Item Not Selected", MsgBoxStyle.OkOnly, "TransIn Error")
            fReplaceRow = False
        End If
    End Function
    ''' <summary>
    ''' Copies the six columns of the chosen row back into the entry boxes, the reverse of fAddRow.
    ''' </summary>
    Public Function fLoadDataEntryBoxes(ByVal lvSelectedRow As ListViewItem) As Boolean
        frmTransIn.txtEntryPNT.Text = lvSelectedRow.SubItems(0).Text
        frmTransIn.txtEntrySP.Text = lvSelectedRow.SubItems(1).Text
        frmTransIn.txtEntryDBH.Text = lvSelectedRow.SubItems(2).Text
        frmTransIn.txtEntryCD.Text = lvSelectedRow.SubItems(3).Text
        frmTransIn.txtEntryCP.Text = lvSelectedRow.SubItems(4).Text
        frmTransIn.txtEntryHght.Text = lvSelectedRow.SubItems(5).Text
    End Function
    ''' <summary>
    ''' Lets the user open a .plt plot file for editing. It clears the header boxes and the grid,
    ''' then loads the file through fLoadCSVData. On success the data directory becomes the file's
    ''' folder, so later saves go next to it.
    ''' </summary>
    Public Function fStartPlotEditing() As Boolean
        Dim OpenFileD As New OpenFileDialog
        Dim sPlotFile As String
        fStartPlotEditing = False
        '.plt files in data directory
        If IO.Directory.Exists(gsDataDirectory) Then
            OpenFileD.InitialDirectory = gsDataDirectory
        End If
        OpenFileD.Filter = "Trans (*.plt)|*.plt|All (*.*)|*.*"
        OpenFileD.FilterIndex = 1
        If OpenFileD.ShowDialog = Windows.Forms.DialogResult.OK Then
            If IO.File.Exists(OpenFileD.FileName) Then
                ' Clearing happens before the load so that rows and header values from the
                ' previous plot are not mixed into the new one.
                subClearTextBoxes(frmTransIn)
                frmTransIn.grdTransect.Items.Clear()
                sPlotFile = OpenFileD.FileName
                'open routine to fill header and data blocks here.
                If fLoadCSVData(sPlotFile) Then
                    MsgBox("Plot Data Loaded for Editing...", , "TransIn")
                    frmTransIn.txtEditFile.Text = sPlotFile
                    ' Keeps the file's folder, so /data/plots/P7_RT1.plt gives /data/plots.
                    gsDataDirectory = IO.Path.GetDirectoryName(sPlotFile)
                    frmTransIn.txtDataPath.Text = gsDataDirectory
                    fStartPlotEditing = True
                Else
                    MsgBox("Error:Plot Data May Not Be Complete", MsgBoxStyle.OkOnly, "TransIn Error")
                    frmTransIn.txtEditFile.Text = ""
                End If
            Else
                MsgBox("File Not Selected", , "Warning: No Transect File") 'was Critical
                frmTransIn.txtEditFile.Text = ""
            End If
        Else
            MsgBox("File Not Selected", , "Warning: No Transect File") 'was Critical
            frmTransIn.txtEditFile.Text = ""
        End If
    End Function
    ''' <summary>
    ''' Trims the text, then right-aligns it in a field of the given width by adding leading spaces,
    ''' or cuts it to that width. For example 7 in width 3 becomes two spaces then 7, and ABCDE
    ''' becomes ABC.
    ''' </summary>
    Public Function fLeftPad(ByVal sInString As String, ByVal iLength As Short) As String
        sInString = Trim(sInString)
        Dim iLeng As Short
        iLeng = Len(sInString)
        If iLeng > iLength Then
            fLeftPad = Mid(sInString, 1, iLength)
        ElseIf iLeng < iLength Then
            fLeftPad = Space(iLength - iLeng) & sInString
        Else : fLeftPad = sInString
        End If
    End Function
    ''' <summary>
    ''' Returns the zero-based comma-separated field at the index, trimmed. Nothing, a blank line or
    ''' an index past the last field gives an empty string. For example index 1 of "a, b ,c" is b.
    ''' Quotes get no special treatment, so every comma splits.
    ''' </summary>
    Public Function fParseString(ByVal sCSVString As String, ByVal ItemIndex As Integer) As String
        fParseString = ""
        If sCSVString IsNot Nothing Then
            Dim sTemp As String = sCSVString.Trim
            If sTemp.Length > 0 Then
                Dim sParse = sTemp.Split(",".ToCharArray())
                If ItemIndex <= sParse.GetUpperBound(0) Then
                    fParseString = sParse(ItemIndex).Trim
                End If
            Else : fParseString = ""
            End If
        End If
    End Function
    ''' <summary>
    ''' Reads a plot file made of sections, each starting with a line that begins with a colon.
    ''' Lines under :transin are name,value pairs put into the form control with that name, lines
    ''' under :point become grid rows, and lines under :comment are joined into the comment box.
    ''' Reaching the end of the file inside a section, or finding a stray non-blank line between
    ''' sections, returns False after a message.
    ''' </summary>
    Public Function fLoadCSVData(ByVal sTransectFileName As String) As Boolean
        fLoadCSVData = False
        Dim sRawString As String
        Dim itmTemp As New ListViewItem

        If IO.File.Exists(sTransectFileName) Then ' check to enesure that we are looking at transect data
        Else
            MsgBox("Transect File not found.", MsgBoxStyle.OkOnly, "TransIn Warning")
            fLoadCSVData = False
            Exit Function
        End If
        'open file and read data into text box and list - new format says prob to load keys into a collection for validate and sort operations
        Using srFile As New IO.StreamReader(sTransectFileName)

            'read the file header. Loads entry items to be edited from file into grdTransect list view.
            'Then resaves data to file after a file header is placed at the top of the file
            'first line is the record type followed by type description
            sRawString = srFile.ReadLine
            Do While Not srFile.EndOfStream
                'recurcive reading of markers and data from stream.
                If sRawString.ToLower.StartsWith(":transin") Then


                    sRawString = srFile.ReadLine
                    ' Any line starting with a colon ends the header, so another section header
                    ' can follow without an :end line.
                    Do While Not (sRawString.ToLower.StartsWith(":end") Or sRawString.ToLower.StartsWith(":"))
                        'parse raw string for itemname, itemvalue and parse it in
                        Dim sName As String = fParseString(sRawString, 0)
                        Dim sValue As String = fParseString(sRawString, 1) 'modified for given data structure
                        ' Header names are control names, as written by fSaveCSVData. A name with
                        ' no matching control only produces a message, and loading goes on.
                        Dim oCtrl As Control = fGetControl(frmTransIn, sName)
                        If Not oCtrl Is Nothing Then
                            oCtrl.Text = sValue
                        Else
                            MsgBox("Data entry field " & sName & " not found", MsgBoxStyle.OkOnly, "TransIn")
                        End If
                        If srFile.EndOfStream Then
                            MsgBox("End of file before end of Header section", MsgBoxStyle.OkOnly, "TransIn Error")
                            fLoadCSVData = False
                            Exit Function
                        Else
                            sRawString = srFile.ReadLine
                        End If
                    Loop
                    ' The result reflects the last section read.
                    fLoadCSVData = True

                ElseIf sRawString.ToLower.StartsWith(":point") Then
                    itmTemp.SubItems.Clear()
                    sRawString = srFile.ReadLine
                    Do While Not (sRawString.ToLower.StartsWith(":end") Or sRawString.ToLower.StartsWith(":"))
                        ' Empty lines and lines of four or five commas are skipped rather than
                        ' loaded as empty rows.
                        If Trim(sRawString) = ",,,," Or Trim(sRawString) = ",,,,," Or Trim(sRawString) = "" Then
                            'do nothing
                        Else
                            ' Field 0 is the point and fields 1 to 5 are the other five columns,
                            ' since gsaTransAttrib has six rows. After the loop iArg is 6, the
                            ' first field after the data columns.
                            itmTemp = New ListViewItem(fParseString(sRawString, 0)) 'Level 1 based + base0 base1 issue
                            Dim iArg As Integer
                            For iArg = 1 To gsaTransAttrib.GetUpperBound(0)
                                itmTemp.SubItems.Add(fParseString(sRawString, iArg))
                            Next iArg
                            ' Need to add tag information if tag exists
                            Dim sGrowth As String
                            sGrowth = fParseString(sRawString, iArg)
                            ' When any of fields 6, 7 and 8 is not empty, they are joined back
                            ' with commas into Tag, which fSaveCSVData appends to the row again
                            ' on save.
                            If sGrowth <> "" Or fParseString(sRawString, iArg + 1) <> "" Or fParseString(sRawString, iArg + 2) <> "" Then
                                sGrowth = sGrowth & "," & fParseString(sRawString, iArg + 1)
                                sGrowth = sGrowth & "," & fParseString(sRawString, iArg + 2)
                                itmTemp.Tag = sGrowth
                            End If
                            frmTransIn.grdTransect.Items.Add(itmTemp)
                        End If
                        If srFile.EndOfStream Then
                            MsgBox("End file before end of Transect section", MsgBoxStyle.OkOnly, "TransIn Error")
                            fLoadCSVData = False
                            Exit Function
                        Else
                            sRawString = srFile.ReadLine
                        End If
                    Loop
                    fLoadCSVData = True
                ElseIf sRawString.ToLower.StartsWith(":comment") Then
                    frmTransIn.txtComment.Text = "" 'clear the Comment text box field
                    sRawString = srFile.ReadLine
                    Do While Not (sRawString.ToLower.StartsWith(":end") Or sRawString.ToLower.StartsWith(":"))
                        ' Comment lines are joined with no separator, so a comment saved on
                        ' several lines comes back as one line.
                        frmTransIn.txtComment.Text = frmTransIn.txtComment.Text & sRawString
                        If srFile.EndOfStream Then
                            MsgBox("End file before end of Comment section", MsgBoxStyle.OkOnly, "TransIn Error")
                            fLoadCSVData = False
                            Exit Function
                        Else
                            sRawString = srFile.ReadLine
                        End If
                    Loop
                    fLoadCSVData = True
                ElseIf sRawString.Trim <> "" Then
                    MsgBox("Error in transect file formatting, missing section header or extra lines. Please fix file or select a good one.", MsgBoxStyle.OkOnly, "TransIn Error")
                    fLoadCSVData = False
                    srFile.Close()
                    Exit Function
                End If
                ' The inner loop leaves the line that closed the section in sRawString. An :end
                ' line or a blank line is stepped over here, while a colon header is kept for the
                ' next pass of the outer loop.
                If sRawString.ToLower.StartsWith(":end") Or sRawString.Trim = "" Then sRawString = srFile.ReadLine
            Loop
            srFile.Close()
        End Using

    End Function
    ''' <summary>
    ''' Saves the plot after checking for a plot ID and, when validation is on, checking the header
    ''' fields. The file is named from the upper-case plot ID and GPS target joined by an
    ''' underscore, with .plt, in the data directory, and an existing file is overwritten only after
    ''' Yes. After a successful save a second copy goes to My Documents with a .plk name that adds
    ''' the date and time.
    ''' </summary>
    Public Function fSaveData() As Boolean
        'main function to call in save mode to save data
        fSaveData = False
        ' The plot ID is trimmed and upper-cased, so p7 and P7 name the same file.
        Dim sPlotID As String = Trim(frmTransIn.txtPlotID.Text.ToUpper)
        ' PLOT_ID is refused as well as a blank.
        If sPlotID = "" Or sPlotID = "PLOT_ID" Then
            MsgBox("Please enter plot ID before saving", MsgBoxStyle.OkOnly, "TransIn")
            fSaveData = False
            Exit Function
        End If
        If frmTransIn.chkValidation.Checked Then
            If fValHeaderCtrl(frmTransIn) = False Then
                fSaveData = False
                Exit Function
            End If
        End If
        'set common file name
        Dim sTransectFileName, sTransFile, sTarget, sTime, sDate, sBackupFile, sSaveName As String
        'Get plot name and Transect ID and check for data in header
        sTarget = Trim(frmTransIn.txtGPSTarget.Text.ToUpper)
        '.text is the code and will look like PLOTID_PNW01_RT1_AZ5 but will not be here. Only need target
        sTransFile = sPlotID & "_" & sTarget & ".plt" 'added back in target info
        ' For plot p7 and target rt1 this gives P7_RT1.plt in gsDataDirectory.
        sTransectFileName = gsDataDirectory & "\" & sTransFile
        sSaveName = sPlotID & "_" & sTarget 'str output full name plot ID and transectID - do to GPS ID frmTransIn.txtGPSTarget.Text.ToUpper.Trim
        'Get the machine save directory - use the same acession number for the file.
        sBackupFile = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        'compose key file name to stick in folder as backup
        sDate = Date.Today.ToShortDateString.Replace("/", "")
        ' Separators are removed from the short date and time so they can be part of a file name.
        ' The time is to the minute, so two saves in the same minute write the same backup name.
        sTime = Now.ToShortTimeString.Replace(":", "") 'lets make unique by loading down to the nearest minute
        sBackupFile = sBackupFile & "\" & sSaveName & sDate.Trim & "_" & sTime.Trim & ".plk" '- this naming works for editing version

        'file is written if dialog returns YES or if no file of the same name exists
        If IO.File.Exists(sTransectFileName) Then
            If MsgBox("File already exists, overwrite?", MsgBoxStyle.YesNo, "TransIn Warning") = MsgBoxResult.No Then
                fSaveData = False
                Exit Function
            End If
        End If
        'then assume function to write any file
        If fSaveCSVData(sTransectFileName) Then 'save File in new file format
            MsgBox("Data Saved to Transect File: " & sTransectFileName, MsgBoxStyle.OkOnly, "TransIn") 'note that frmTransIn.txtPlotfile.text is not updated here but would be in a plotwalker file load.
            fSaveData = True
            ' The backup is written only after the main file has saved, and its result is not
            ' checked.
            fSaveCSVData(sBackupFile) 'save back up plot key file to My Documents.
        Else : fSaveData = False
        End If
    End Function
    ''' <summary>
    ''' Writes the plot in the section format that fLoadCSVData reads: :transin with one name,value
    ''' line per header text box or combo box, :point with one comma-joined line per grid row, and
    ''' :comment with the comment text, each closed by :end. It returns False if the user stops at
    ''' an empty row, and the file then keeps only what was written before that row.
    ''' </summary>
    Public Function fSaveCSVData(ByVal sFileName As String) As Boolean
        'save data syntax will be <name>,<value>,<name>,<value> for a settings (key) file
        'required to save full header for data collection. data file written when a plot is finished can just have
        'point info not all some turn this off when reading header in?
        Dim sPdata() As String
        Dim sTemp As String
        Dim ctlTemp As Control
        Dim cboTemp As ComboBox
        Dim txtTemp As TextBox
        Dim itmTemp As ListViewItem
        fSaveCSVData = False
        'First save the header locations and information for all controls or until an empty line encountered
        'Open write file
        Using srFile As New IO.StreamWriter(sFileName, False)
            sTemp = ":transin"
            srFile.WriteLine(sTemp)

            colHeaderControls.Clear()
            subLoadControlArray(frmTransIn)
            For Each ctlTemp In colHeaderControls
                'Loop Through all tab controls, load header data and find text, save properties
                If TypeOf ctlTemp Is TextBox Then
                    txtTemp = ctlTemp
                    ' Values are trimmed and written after the control name, matching the
                    ' name,value pairs that fLoadCSVData reads back.
                    sTemp = txtTemp.Name & "," & txtTemp.Text.Trim
                    srFile.WriteLine(sTemp)
                ElseIf TypeOf ctlTemp Is ComboBox Then
                    cboTemp = ctlTemp
                    sTemp = cboTemp.Name & "," & cboTemp.Text.Trim
                    srFile.WriteLine(sTemp)
                Else
                    'is a more complex control - move on.
                End If
            Next
            'note that label header is already in transect file based on field properties of text field
            srFile.WriteLine(":end")

            'then get point header information in standard format 
            sTemp = ":point,LCCode,Size,CDFreq,Layer"
            ' The column header line starts with :point, which is the marker fLoadCSVData looks
            ' for.
            srFile.WriteLine(sTemp)
            Dim iRow As Short
            Dim iArg As Integer
            Dim itmLast As ListView.ListViewItemCollection = frmTransIn.grdTransect.Items
            'Added # check if the control has any items before exporting data. Otherwise an error is generated.
            If itmLast.Count > 0 Then
                ' sPdata is sized from the first row's column count and holds the current row's
                ' values for the missing-data message.
                ReDim sPdata(itmLast(0).SubItems.Count)

                For iRow = 0 To (itmLast.Count - 1)
                    itmTemp = itmLast(iRow)
                    sTemp = ""

                    ' Every column but the last is followed by a comma, and the last column is
                    ' then added without one, so a row with values 3, FWD, 10, 0, 6 is written as
                    ' 3,FWD,10,0,6.
                    For iArg = 0 To itmTemp.SubItems.Count - 2
                        sTemp = sTemp & itmTemp.SubItems(iArg).Text & ","
                        sPdata(iArg) = itmTemp.SubItems(iArg).Text
                    Next
                    sTemp = sTemp & itmTemp.SubItems(iArg).Text
                    sPdata(iArg) = itmTemp.SubItems(iArg).Text
                    'check for rows with no data
                    If Trim(sTemp) = ",,,," Or Trim(sTemp) = ",,,,," Then
                        ' A line of four or five commas is a row of five or six empty columns.
                        ' The user can go past it or stop, and stopping selects that row.
                        If MsgBox("Missing Data at:" & vbCrLf & " : " & sPdata(0) & " : " & sPdata(0) _
                            & vbCrLf & "Do You Want to Continue Saving Records?", MsgBoxStyle.YesNo, "Transect Error") = MsgBoxResult.No Then
                            itmTemp.Selected = True
                            fSaveCSVData = False
                            Exit Function
                        End If
                    End If
                    'add test to check if variable tag field is present in itmTemp
                    If itmTemp.Tag <> "" Then sTemp = sTemp & "," & itmTemp.Tag
                    ' A row with a Tag has it appended after a comma. A row without a Tag holds
                    ' Nothing there, which compares equal to an empty string, so nothing is added.
                    srFile.WriteLine(sTemp)
                Next
            End If
            srFile.WriteLine(":end")

            'Then save the comment block at the end of the file.
            srFile.WriteLine(":comment")
            srFile.WriteLine(frmTransIn.txtComment.Text)
            srFile.WriteLine(":end")

            'close the file and  set the function value to be true
            fSaveCSVData = True
            srFile.Close()
        End Using

    End Function
    ''' <summary>
    ''' Adds every text box and combo box inside the container to colHeaderControls, searching
    ''' nested containers except the tabSetup, tabTransect and tabComment pages, so only header
    ''' fields are collected. It only appends, so callers clear the collection first, and the order
    ''' follows the Controls collections, which is also the order of the saved header.
    ''' </summary>
    Friend Sub subLoadControlArray(ByVal objContainer As Control)
        'debug header entry special cases that need to be defined - need to know how things interact with the .dat file
        For Each oControl As Control In objContainer.Controls
            'add to collection and get all scenerios without a point header restriction.
            'note that picklist needs to be checked against not a valid code
            If TypeOf oControl Is TextBox Then
                colHeaderControls.Add(oControl)
            ElseIf TypeOf oControl Is ComboBox Then
                colHeaderControls.Add(oControl)
            ElseIf oControl.Controls.Count > 0 And Not (oControl.Name = "tabSetup") And Not (oControl.Name = "tabTransect") And Not (oControl.Name = "tabComment") Then
                subLoadControlArray(oControl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Finds a control by name anywhere under the container, depth first, and returns the first
    ''' match or Nothing when there is none. Settings and plot files refer to controls through these
    ''' names.
    ''' </summary>
    Public Function fGetControl(ByVal objContainer As Control, ByVal sControlName As String) As Control
        For Each oControl As Control In objContainer.Controls
            If oControl.Name = sControlName Then
                fGetControl = oControl
                Exit For
            Else
                If oControl.Controls.Count > 0 Then
                    fGetControl = fGetControl(oControl, sControlName)
                    ' A search below that finds nothing returns Nothing, and the loop moves on to
                    ' the next sibling.
                    If Not fGetControl Is Nothing Then Exit For
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the column of gsSettingsArray whose name matches exactly, or -1. If a name is
    ''' repeated, the first match wins.
    ''' </summary>
    Public Function fGetSettingIndex(ByVal sName As String) As Integer
        fGetSettingIndex = -1
        Dim iArg As Integer
        For iArg = 0 To gsSettingsArray.GetUpperBound(1)
            If gsSettingsArray(0, iArg) = sName Then
                fGetSettingIndex = iArg
                Exit For
            End If
        Next iArg
    End Function
    ''' <summary>
    ''' Empties every text box and the text of every combo box under the container, recursing into
    ''' nested containers except tabSetup. The parameter and settings file path boxes keep their
    ''' values, and combo box item lists are left unchanged.
    ''' </summary>
    Friend Sub subClearTextBoxes(ByVal objContainer As Control)
        Dim txtTemp As TextBox
        Dim cboTemp As ComboBox
        'loop through all text boxes to clear header items for new data entry
        For Each oControl As Control In objContainer.Controls
            'note that the object container here needs to be looped as well
            If TypeOf oControl Is TextBox Then
                If Not oControl.Name = "txtParamFile" And Not oControl.Name = "txtSettingsFile" Then
                    txtTemp = oControl
                    txtTemp.Text = ""
                End If
            ElseIf TypeOf oControl Is ComboBox Then
                cboTemp = oControl
                cboTemp.Text = ""
            ElseIf oControl.Controls.Count > 0 And Not oControl.Name = "tabSetup" Then
                subClearTextBoxes(oControl) ' Calling this function recursively

            End If
        Next
    End Sub

End Module
