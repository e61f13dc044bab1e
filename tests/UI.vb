Imports System.Reflection

''' <summary>
''' Test helper: runs a test body on a thread of its own, where the program's default forms are
''' new, and answers the modal dialogs the program opens (MsgBox and OpenFileDialog) from a
''' WinForms timer on that thread, in the order the test queued its answers.
''' </summary>
Friend Module UI
    ''' <summary>Button text for a message box ("OK", "Cancel", "Yes", "No"), or a file path for an open dialog.</summary>
    Friend Answers As New Queue(Of String)
    ''' <summary>"caption|text" of each message box met, in order.</summary>
    Friend Shown As New List(Of String)
    Private Unexpected As String
    Private ReadOnly gsaTransAttribAtStart(,) As String = CType(gsaTransAttrib.Clone(), String(,))

    Friend ReadOnly Property Main As TIApp.frmTransIn
        Get
            Return TIApp.My.MyProject.Forms.frmTransIn
        End Get
    End Property

    ''' <summary>Runs the body on a new thread with the main window shown, then closes every form.</summary>
    Friend Sub Run(ByVal body As Action, ByVal ParamArray answers As String())
        Dim failure As Exception = Nothing
        UI.Answers = New Queue(Of String)(answers)
        Shown = New List(Of String)
        Unexpected = Nothing
        gsSettingsFile = ""
        ReDim gsSettingsArray(4, 1)
        ReDim gsPointFlagArray(100)
        gsaTransAttrib = CType(gsaTransAttribAtStart.Clone(), String(,))
        gbSpeciesLoaded = False
        gLastPoint = 0
        Dim worker As New Threading.Thread(
            Sub()
                Dim tmrAnswer As New Timer With {.Interval = 50}
                AddHandler tmrAnswer.Tick, AddressOf AnswerDialog
                tmrAnswer.Start()
                Try
                    Main.Show()
                    Pump(Main)
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    tmrAnswer.Stop()
                    For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
                        oForm.Dispose()
                    Next
                End Try
            End Sub)
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Throw New Exception("Test body failed; dialogs: " & String.Join(" / ", Shown), failure)
        Assert.True(Unexpected Is Nothing, "Unexpected dialog: " & Unexpected)
        Assert.True(UI.Answers.Count = 0, "Dialogs not met: " & String.Join(", ", UI.Answers))
    End Sub

    ''' <summary>
    ''' Lets queued events run, e.g. Activated after Show: for 300 ms, and, when a form is given,
    ''' until that form is the active one (at most 5 s).
    ''' </summary>
    Friend Sub Pump(Optional ByVal frmActive As Form = Nothing)
        Dim dtEnd As Date = Now.AddMilliseconds(300)
        Dim dtGiveUp As Date = Now.AddSeconds(5)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < dtEnd OrElse (frmActive IsNot Nothing AndAlso Form.ActiveForm IsNot frmActive AndAlso Now < dtGiveUp)
    End Sub

    ''' <summary>Queues more answers from inside a test body.</summary>
    Friend Sub Expect(ByVal ParamArray sAnswers As String())
        For Each sAnswer As String In sAnswers
            Answers.Enqueue(sAnswer)
        Next
    End Sub

    ''' <summary>
    ''' A species parameter file with groups Trees, Shrubs and Fuels, one species for each form the
    ''' rules know, a species before the first group and a blank line: serial in columns 1 to 4,
    ''' description 6 to 20, code 21 to 26, form 28 to 29.
    ''' </summary>
    Friend Function ParamFile(Optional ByVal sFirstLine As String = "1111 TransIn species") As String
        Dim sLines As New List(Of String) From {sFirstLine}
        For Each sSpecies As String In {"10|Moss|MOSS|G", "G|Trees", "1|Subalpine fir|ABLA|C", "2|Aspen|POTR|H", "", "G|Shrubs",
                                        "3|Huckleberry|VAME|S", "4|Bluegrass|POA|G", "G|Fuels", "5|Fine wood|FWD|B",
                                        "6|Coarse wood|CWD|B", "7|Profile|PRO|B", "8|Rock|ROCK|B", "9|Road|ROAD|U"}
            Dim s As String() = sSpecies.Split("|"c)
            If s.Length = 4 Then sLines.Add(String.Format("{0,-4} {1,-15}{2,-6} {3}", s)) Else sLines.Add(sSpecies.Replace("G|", "G    "))
        Next
        sLines.Add("end")
        Return WriteFile("species.dat", sLines.ToArray())
    End Function

    ''' <summary>Loads ParamFile through the Setup tab's Params button.</summary>
    Friend Sub LoadSpecies()
        Expect(ParamFile(), "OK")
        Main.cmdParamFile.PerformClick()
        Assert.True(gbSpeciesLoaded)
    End Sub

    ''' <summary>Fills the six entry boxes on the Trnsct tab and presses the row button ("+" or "E").</summary>
    Friend Sub EnterRow(ByVal ParamArray sValues As String())
        Main.TabControl.SelectedTab = Main.tabTransect
        Dim oBoxes As TextBox() = {Main.txtEntryPNT, Main.txtEntrySP, Main.txtEntryDBH, Main.txtEntryCD, Main.txtEntryCP, Main.txtEntryHght}
        For i As Integer = 0 To 5
            oBoxes(i).Text = sValues(i)
        Next
        Main.cmdRowEnter.PerformClick()
    End Sub

    ''' <summary>The texts of one grid row.</summary>
    Friend Function Row(ByVal iRow As Integer) As String()
        Return Main.grdTransect.Items(iRow).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    ''' <summary>Writes a data file into a new folder and returns its path.</summary>
    Friend Function WriteFile(ByVal sName As String, ByVal ParamArray sLines As String()) As String
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(sDir)
        Dim sPath As String = IO.Path.Combine(sDir, sName)
        IO.File.WriteAllLines(sPath, sLines)
        Return sPath
    End Function

    ''' <summary>Raises a control's event through its protected On... method, as a user's action would.</summary>
    Friend Sub Raise(ByVal oCtrl As Control, ByVal sMethod As String, ByVal oArgs As EventArgs)
        oCtrl.GetType().GetMethod(sMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {oArgs.GetType()}, Nothing).Invoke(oCtrl, New Object() {oArgs})
    End Sub

    Private Function Field(ByVal oFrom As Object, ByVal sName As String) As Object
        Dim t As Type = oFrom.GetType()
        Do
            Dim fi As FieldInfo = t.GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic)
            If fi IsNot Nothing Then Return fi.GetValue(oFrom)
            t = t.BaseType
        Loop
    End Function

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        For Each oForm As Form In Application.OpenForms
            Select Case oForm.GetType().Name
                Case "MessageBoxForm"
                    Shown.Add(oForm.Text & "|" & CStr(Field(oForm, "msgbox_text")))
                    Dim sButton As String = Nothing
                    If Answers.Count > 0 AndAlso Not Answers.Peek().Contains("/") Then sButton = Answers.Dequeue() Else Unexpected = Shown.Last()
                    Dim oButton As Button = oForm.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = sButton)
                    If oButton Is Nothing Then oForm.Close() Else oButton.PerformClick()
                    Return
                Case "DialogForm"
                    Dim oDialog As Object = Field(oForm, "owner")
                    If Answers.Count > 0 AndAlso Answers.Peek().Contains("/") Then
                        CType(Field(oDialog, "fileNameComboBox"), ComboBox).Text = Answers.Dequeue()
                        CType(Field(oDialog, "openSaveButton"), Button).PerformClick()
                    Else
                        Unexpected = "file dialog"
                        CType(Field(oDialog, "cancelButton"), Button).PerformClick()
                    End If
                    Return
            End Select
        Next
    End Sub
End Module
