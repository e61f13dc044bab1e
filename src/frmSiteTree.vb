''' <summary>
''' Growth data lives in the Tag of the transect grid item at index gEditRow, so this dialog only
''' edits whatever row that shared index points to when it is shown.
''' </summary>
Public Class frmSiteTree

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Dim sGrowth As String

        ' The order 5yr, 10yr, age must match the positions 0, 1, 2 that Activated reads back;
        ' empty boxes still give commas, e.g. "2,,40".
        sGrowth = txtGrowth5.Text & "," _
                         & txtGrowth10.Text & "," _
                         & txtTotalAge.Text

        ' Replaces any earlier Tag on that row.
        frmTransIn.grdTransect.Items(gEditRow).Tag = sGrowth

        Me.Hide()
    End Sub

    ''' <summary>
    ''' Activated fires on every showing, and Hide keeps the instance, so the boxes reload from the
    ''' current gEditRow each time.
    ''' </summary>
    Private Sub frmSiteTree_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim sGrowth As String
        sGrowth = CStr(frmTransIn.grdTransect.Items(gEditRow).Tag)

        ' A row with no Tag compares equal to an empty string, so its boxes are cleared.
        If sGrowth <> "" Then
            txtGrowth5.Text = fParseString(sGrowth, 0)
            txtGrowth10.Text = fParseString(sGrowth, 1)
            txtTotalAge.Text = fParseString(sGrowth, 2)
        Else
            txtGrowth5.Text = ""
            txtGrowth10.Text = ""
            txtTotalAge.Text = ""
        End If
    End Sub

    Private Sub frmSiteTree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
