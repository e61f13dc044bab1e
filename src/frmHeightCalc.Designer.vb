<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmHeightCalc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuDone = New System.Windows.Forms.MenuItem
        Me.mnuCancel = New System.Windows.Forms.MenuItem
        Me.cboDistUnits = New System.Windows.Forms.ComboBox
        Me.txtAngleToTop = New System.Windows.Forms.TextBox
        Me.txtSlopeAngle = New System.Windows.Forms.TextBox
        Me.txtAngleToBase = New System.Windows.Forms.TextBox
        Me.lblAngleToTop = New System.Windows.Forms.Label
        Me.lblSlopeAngle = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblDistUnits = New System.Windows.Forms.Label
        Me.txtHorizDist = New System.Windows.Forms.TextBox
        Me.lblHorizDist = New System.Windows.Forms.Label
        Me.txtCalcHeight = New System.Windows.Forms.TextBox
        Me.lblCalcHeight = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboAngleUnits = New System.Windows.Forms.ComboBox
        Me.cmdCalcHeight = New System.Windows.Forms.Button
        Me.lblUnits = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.mnuDone)
        Me.mainMenu1.MenuItems.Add(Me.mnuCancel)
        '
        'mnuDone
        '
        Me.mnuDone.Text = "Done"
        '
        'mnuCancel
        '
        Me.mnuCancel.Text = "Cancel"
        '
        'cboDistUnits
        '
        Me.cboDistUnits.Items.Add("FT")
        Me.cboDistUnits.Items.Add("M")
        Me.cboDistUnits.Location = New System.Drawing.Point(65, 106)
        Me.cboDistUnits.Name = "cboDistUnits"
        Me.cboDistUnits.Size = New System.Drawing.Size(71, 22)
        Me.cboDistUnits.TabIndex = 0
        '
        'txtAngleToTop
        '
        Me.txtAngleToTop.Location = New System.Drawing.Point(9, 3)
        Me.txtAngleToTop.Name = "txtAngleToTop"
        Me.txtAngleToTop.Size = New System.Drawing.Size(42, 21)
        Me.txtAngleToTop.TabIndex = 1
        '
        'txtSlopeAngle
        '
        Me.txtSlopeAngle.Location = New System.Drawing.Point(9, 55)
        Me.txtSlopeAngle.Name = "txtSlopeAngle"
        Me.txtSlopeAngle.Size = New System.Drawing.Size(42, 21)
        Me.txtSlopeAngle.TabIndex = 2
        Me.txtSlopeAngle.Text = "0"
        '
        'txtAngleToBase
        '
        Me.txtAngleToBase.Location = New System.Drawing.Point(9, 29)
        Me.txtAngleToBase.Name = "txtAngleToBase"
        Me.txtAngleToBase.Size = New System.Drawing.Size(42, 21)
        Me.txtAngleToBase.TabIndex = 3
        '
        'lblAngleToTop
        '
        Me.lblAngleToTop.Location = New System.Drawing.Point(57, 3)
        Me.lblAngleToTop.Name = "lblAngleToTop"
        Me.lblAngleToTop.Size = New System.Drawing.Size(90, 18)
        Me.lblAngleToTop.Text = "Angle to Top"
        '
        'lblSlopeAngle
        '
        Me.lblSlopeAngle.Location = New System.Drawing.Point(57, 55)
        Me.lblSlopeAngle.Name = "lblSlopeAngle"
        Me.lblSlopeAngle.Size = New System.Drawing.Size(90, 18)
        Me.lblSlopeAngle.Text = "Angle of Slope"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(57, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 18)
        Me.Label2.Text = "Angle to Base"
        '
        'lblDistUnits
        '
        Me.lblDistUnits.Location = New System.Drawing.Point(142, 106)
        Me.lblDistUnits.Name = "lblDistUnits"
        Me.lblDistUnits.Size = New System.Drawing.Size(29, 21)
        Me.lblDistUnits.Text = "Dist"
        '
        'txtHorizDist
        '
        Me.txtHorizDist.Location = New System.Drawing.Point(9, 81)
        Me.txtHorizDist.Name = "txtHorizDist"
        Me.txtHorizDist.Size = New System.Drawing.Size(42, 21)
        Me.txtHorizDist.TabIndex = 10
        '
        'lblHorizDist
        '
        Me.lblHorizDist.Location = New System.Drawing.Point(57, 81)
        Me.lblHorizDist.Name = "lblHorizDist"
        Me.lblHorizDist.Size = New System.Drawing.Size(132, 19)
        Me.lblHorizDist.Text = "Slope Distance to Tree"
        '
        'txtCalcHeight
        '
        Me.txtCalcHeight.BackColor = System.Drawing.Color.GreenYellow
        Me.txtCalcHeight.Location = New System.Drawing.Point(64, 159)
        Me.txtCalcHeight.Name = "txtCalcHeight"
        Me.txtCalcHeight.Size = New System.Drawing.Size(72, 21)
        Me.txtCalcHeight.TabIndex = 12
        '
        'lblCalcHeight
        '
        Me.lblCalcHeight.Location = New System.Drawing.Point(3, 162)
        Me.lblCalcHeight.Name = "lblCalcHeight"
        Me.lblCalcHeight.Size = New System.Drawing.Size(55, 18)
        Me.lblCalcHeight.Text = "Height ="
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(142, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 21)
        Me.Label1.Text = "Angle"
        '
        'cboAngleUnits
        '
        Me.cboAngleUnits.Items.Add("% Percent")
        Me.cboAngleUnits.Items.Add("1:66 Topo")
        Me.cboAngleUnits.Items.Add("Degrees")
        Me.cboAngleUnits.Location = New System.Drawing.Point(65, 133)
        Me.cboAngleUnits.Name = "cboAngleUnits"
        Me.cboAngleUnits.Size = New System.Drawing.Size(71, 22)
        Me.cboAngleUnits.TabIndex = 15
        '
        'cmdCalcHeight
        '
        Me.cmdCalcHeight.Location = New System.Drawing.Point(142, 159)
        Me.cmdCalcHeight.Name = "cmdCalcHeight"
        Me.cmdCalcHeight.Size = New System.Drawing.Size(78, 21)
        Me.cmdCalcHeight.TabIndex = 22
        Me.cmdCalcHeight.Text = "Calc"
        '
        'lblUnits
        '
        Me.lblUnits.Location = New System.Drawing.Point(14, 105)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(37, 15)
        Me.lblUnits.Text = "Units:"
        '
        'frmHeightCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(238, 224)
        Me.Controls.Add(Me.lblUnits)
        Me.Controls.Add(Me.cmdCalcHeight)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboAngleUnits)
        Me.Controls.Add(Me.lblCalcHeight)
        Me.Controls.Add(Me.txtCalcHeight)
        Me.Controls.Add(Me.lblHorizDist)
        Me.Controls.Add(Me.txtHorizDist)
        Me.Controls.Add(Me.lblDistUnits)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSlopeAngle)
        Me.Controls.Add(Me.lblAngleToTop)
        Me.Controls.Add(Me.txtAngleToBase)
        Me.Controls.Add(Me.txtSlopeAngle)
        Me.Controls.Add(Me.txtAngleToTop)
        Me.Controls.Add(Me.cboDistUnits)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "frmHeightCalc"
        Me.Text = "Height Calculator"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboDistUnits As System.Windows.Forms.ComboBox
    Friend WithEvents txtAngleToTop As System.Windows.Forms.TextBox
    Friend WithEvents txtSlopeAngle As System.Windows.Forms.TextBox
    Friend WithEvents txtAngleToBase As System.Windows.Forms.TextBox
    Friend WithEvents lblAngleToTop As System.Windows.Forms.Label
    Friend WithEvents lblSlopeAngle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDistUnits As System.Windows.Forms.Label
    Friend WithEvents txtHorizDist As System.Windows.Forms.TextBox
    Friend WithEvents lblHorizDist As System.Windows.Forms.Label
    Friend WithEvents txtCalcHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblCalcHeight As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAngleUnits As System.Windows.Forms.ComboBox
    Friend WithEvents mnuDone As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCancel As System.Windows.Forms.MenuItem
    Friend WithEvents cmdCalcHeight As System.Windows.Forms.Button
    Friend WithEvents lblUnits As System.Windows.Forms.Label
End Class
