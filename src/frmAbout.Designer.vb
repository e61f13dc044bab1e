<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
    Private mainMenufrmAbout As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenufrmAbout = New System.Windows.Forms.MainMenu()
        Me.menuDone = New System.Windows.Forms.MenuItem()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'mainMenufrmAbout
        '
        Me.mainMenufrmAbout.MenuItems.Add(Me.menuDone)
        '
        'menuDone
        '
        Me.menuDone.Text = "Done"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(14, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(209, 23)
        Me.lblName.Text = "TransIn"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(14, 41)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(209, 23)
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblName)
        Me.Menu = Me.mainMenufrmAbout
        Me.Name = "frmAbout"
        Me.Text = "TransIn: About"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents menuDone As System.Windows.Forms.MenuItem
End Class
