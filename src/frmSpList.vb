''' <summary>Provides a Tree View list of species codes so that
'''   the operator does not have to memorize species codes.</summary>
Public Class frmSpList

#Region "Form Controls"

    ''' <summary>Set transect data entry controls to values based on values
    '''   selected in Tree View control.</summary>
    Private Sub subSetSpecies()

        Dim strTag As String
        Dim sCodeType As String
        Dim sCodeName As String

        Dim sCodeLine As String

        ' Node Tags hold an index into gsaSpeciesAlpha and gsaSpecies; callers only reach here
        ' after checking that the Tag is not Nothing.
        strTag = trvSpecies.SelectedNode.Tag.ToString

        sCodeLine = gsaSpeciesAlpha(CInt(strTag))

        ' StrComp returns 1 only when the code sorts after the empty string, so an empty code
        ' leaves the entry fields untouched.
        If StrComp(sCodeLine, "", CompareMethod.Text) = 1 Then
            ' DBH and CD are cleared so values from the previous entry do not carry over to the
            ' new species.
            frmTransIn.txtEntrySP.Text = sCodeLine
            frmTransIn.txtEntryDBH.Text = ""
            frmTransIn.txtEntryCD.Text = ""

            ' Row 2 of gsaSpecies holds a type letter that picks the default CP class and the
            ' field that gets focus next.
            sCodeType = gsaSpecies(2, CInt(strTag))
            Select Case sCodeType
                ' Only types C and H, plus the FWD and CWD codes below, send focus to DBH; every
                ' other branch focuses CP.
                Case "C", "H"
                    frmTransIn.txtEntryCP.Text = "1"
                    frmTransIn.txtEntryDBH.Focus()

                Case "S"
                    frmTransIn.txtEntryCP.Text = "3"
                    frmTransIn.txtEntryCP.Focus()

                Case "G", "F", "A"
                    frmTransIn.txtEntryCP.Text = "4"
                    frmTransIn.txtEntryCP.Focus()

                ' Every B code gets class 5, and only FWD also presets DBH to 1.
                Case "B"
                    sCodeName = Trim(sCodeLine)
                    Select Case sCodeName
                        Case "FWD"
                            frmTransIn.txtEntryDBH.Text = "1"
                            frmTransIn.txtEntryCP.Text = "5"
                            frmTransIn.txtEntryDBH.Focus()
                        Case "CWD"
                            frmTransIn.txtEntryCP.Text = "5"
                            frmTransIn.txtEntryDBH.Focus()
                        Case "LIT", "ProLit", "PRO"
                            frmTransIn.txtEntryCP.Text = "5"
                            frmTransIn.txtEntryCP.Focus()
                        Case Else
                            frmTransIn.txtEntryCP.Text = "5"
                            frmTransIn.txtEntryCP.Focus()
                    End Select

                ' Any other type letter, including an empty one, falls back to class 5.
                Case Else
                    frmTransIn.txtEntryCP.Text = "5"
                    frmTransIn.txtEntryCP.Focus()

            End Select

        End If

    End Sub

    Private Sub trvSpecies_AfterSelect(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.TreeViewEventArgs) _
            Handles trvSpecies.AfterSelect

        ' Nodes without a Tag, such as the initial prompt node, do nothing and leave the list
        ' open.
        If trvSpecies.SelectedNode.Tag IsNot Nothing Then
            subSetSpecies()
            Me.Hide()
        End If

    End Sub

    Private Sub MenuCancel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MenuCancel.Click
        ' Hide rather than Close keeps the tree and its selection for the next showing.
        Me.Hide()

    End Sub

    Private Sub MenuDone_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MenuDone.Click

        ' Done applies the current selection only if there is one and it has a Tag, but always
        ' hides.
        If trvSpecies.SelectedNode IsNot Nothing AndAlso trvSpecies.SelectedNode.Tag IsNot Nothing Then
            subSetSpecies()
        End If
        Me.Hide()

    End Sub

#End Region

End Class
