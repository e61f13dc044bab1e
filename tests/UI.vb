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
        gbSpeciesLoaded = False
        gLastPoint = 0
        Dim worker As New Threading.Thread(
            Sub()
                Dim tmrAnswer As New Timer With {.Interval = 50}
                AddHandler tmrAnswer.Tick, AddressOf Answer
                tmrAnswer.Start()
                Try
                    Main.Show()
                    Pump()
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

    ''' <summary>Lets the form's queued events run, e.g. Activated after Show.</summary>
    Friend Sub Pump(Optional ByVal iMilliseconds As Integer = 300)
        Dim dtEnd As Date = Now.AddMilliseconds(iMilliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < dtEnd
    End Sub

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

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each oForm As Form In Application.OpenForms
            Select Case oForm.GetType().Name
                Case "MessageBoxForm"
                    Shown.Add(oForm.Text & "|" & CStr(Field(oForm, "msgbox_text")))
                    Dim sButton As String = "OK"
                    If Answers.Count > 0 AndAlso Not Answers.Peek().Contains("/") Then
                        sButton = Answers.Dequeue()
                    Else
                        Unexpected = Shown.Last()
                    End If
                    For Each oCtrl As Control In oForm.Controls
                        If TypeOf oCtrl Is Button AndAlso oCtrl.Text = sButton Then CType(oCtrl, Button).PerformClick()
                    Next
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
