Imports System.Math
Public Class frmHeightCalc

    Private Sub lblAngleToTop_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAngleToTop.ParentChanged

    End Sub

    ''' <summary>
    ''' Starts on "% Percent" and "FT" so that fCalcHeight always finds a unit whose text matches
    ''' one of its cases.
    ''' </summary>
    Private Sub frmHeightCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboAngleUnits.SelectedIndex = 0
        cboDistUnits.SelectedIndex = 0
    End Sub

    Private Sub mnuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancel.Click
        ' Hide keeps the form and its entries alive, so they are still there when it is shown
        ' again.
        Me.Hide()
    End Sub

    Private Sub mnuDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDone.Click
        ' Copies only a numeric height into frmTransIn; otherwise the entry form is left as it
        ' was.
        If IsNumeric(txtCalcHeight.Text) Then frmTransIn.txtEntryHght.Text = txtCalcHeight.Text
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Returns False and leaves the shown height alone unless all four inputs are numeric.
    ''' </summary>
    Public Function fCalcHeight() As Boolean
        fCalcHeight = True
        Dim dblBaseAngle, dblBaseRad, dblHorizDist, dblSlopeAngle, dblSlopeRad, dblDistance, dblTopAngle, dblTopRad, dblHeight As Double
        Dim strAngleUnits, strDistUnits As String

        If IsNumeric(txtAngleToTop.Text) And IsNumeric(txtAngleToBase.Text) And IsNumeric(txtSlopeAngle.Text) And IsNumeric(txtHorizDist.Text) Then
            dblTopAngle = txtAngleToTop.Text
            dblBaseAngle = txtAngleToBase.Text
            dblSlopeAngle = txtSlopeAngle.Text
            dblDistance = txtHorizDist.Text
            strAngleUnits = cboAngleUnits.Text
            strDistUnits = cboDistUnits.Text

            ' Converts metres to feet, so the height comes out in feet for either unit, e.g. 10 M
            ' becomes 32.808.
            If strDistUnits = "M" Then
                dblDistance = dblDistance * 3.2808
            End If

            ' If the angle text matches no case, dblHeight stays 0 and 0 is shown.
            Select Case strAngleUnits
                Case "Degrees"
                    dblBaseRad = dblBaseAngle * (PI / 180)
                    dblTopRad = dblTopAngle * (PI / 180)
                    dblSlopeRad = dblSlopeAngle * (PI / 180)
                    dblHorizDist = Cos(dblSlopeRad) * dblDistance
                    ' The height is the horizontal distance times the difference of the
                    ' tangents, e.g. top 30, base -5, slope 0, distance 100 gives 100 × (0.5774 +
                    ' 0.0875) ≈ 66.5.
                    dblHeight = dblHorizDist * (Tan(dblTopRad) - Tan(dblBaseRad))

                Case "1:66 Topo"
                    dblHorizDist = dblDistance * Cos(Atan(dblSlopeAngle / 66))
                    ' A topo reading over 66 is a tangent, e.g. top 60, base -6, slope 0, distance
                    ' 66 gives (66 / 66) × 66 = 66.
                    dblHeight = (dblHorizDist / 66) * (dblTopAngle - dblBaseAngle)

                Case "% Percent"
                    dblHorizDist = dblDistance * Cos(Atan(dblSlopeAngle / 100))
                    ' For example, top 50, base -10, slope 0 and distance 100 give 1 × 60 = 60.
                    dblHeight = (dblHorizDist / 100) * (dblTopAngle - dblBaseAngle)
            End Select

            txtCalcHeight.Text = dblHeight
            Me.Refresh()
        Else
            fCalcHeight = False
        End If
    End Function

    Private Sub cboAngleUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAngleUnits.Click
        fCalcHeight()
    End Sub


    Private Sub cboDistUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDistUnits.Click
        fCalcHeight()
    End Sub

    Private Sub cmdCalcHeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalcHeight.Click
        fCalcHeight()
    End Sub

    Private Sub frmHeightCalc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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


End Class
