<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSiteTree
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.txtGrowth5 = New System.Windows.Forms.TextBox
        Me.txtTotalAge = New System.Windows.Forms.TextBox
        Me.lblRadGrwth = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDone = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtGrowth10 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtGrowth5
        '
        Me.txtGrowth5.Location = New System.Drawing.Point(111, 12)
        Me.txtGrowth5.Name = "txtGrowth5"
        Me.txtGrowth5.Size = New System.Drawing.Size(44, 21)
        Me.txtGrowth5.TabIndex = 0
        '
        'txtTotalAge
        '
        Me.txtTotalAge.Location = New System.Drawing.Point(111, 72)
        Me.txtTotalAge.Name = "txtTotalAge"
        Me.txtTotalAge.Size = New System.Drawing.Size(66, 21)
        Me.txtTotalAge.TabIndex = 2
        '
        'lblRadGrwth
        '
        Me.lblRadGrwth.Location = New System.Drawing.Point(22, 12)
        Me.lblRadGrwth.Name = "lblRadGrwth"
        Me.lblRadGrwth.Size = New System.Drawing.Size(47, 23)
        Me.lblRadGrwth.Text = "Growth"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(45, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 21)
        Me.Label1.Text = "Total Age"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(162, 99)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(60, 29)
        Me.btnDone.TabIndex = 4
        Me.btnDone.Text = "Done"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(22, 100)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(62, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'txtGrowth10
        '
        Me.txtGrowth10.Location = New System.Drawing.Point(111, 36)
        Me.txtGrowth10.Name = "txtGrowth10"
        Me.txtGrowth10.Size = New System.Drawing.Size(44, 21)
        Me.txtGrowth10.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(75, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 21)
        Me.Label2.Text = "10yr"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(75, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 21)
        Me.Label3.Text = "5yr"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(161, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 21)
        Me.Label4.Text = "inches"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(162, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 21)
        Me.Label5.Text = "inches"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(181, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 21)
        Me.Label6.Text = "yrs"
        '
        'frmSiteTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(233, 138)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtGrowth10)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRadGrwth)
        Me.Controls.Add(Me.txtTotalAge)
        Me.Controls.Add(Me.txtGrowth5)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmSiteTree"
        Me.Text = "Tree Growth Data"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtGrowth5 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAge As System.Windows.Forms.TextBox
    Friend WithEvents lblRadGrwth As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtGrowth10 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
