<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlotSpList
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
    Private mainMenufrmPlotSpecies As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenufrmPlotSpecies = New System.Windows.Forms.MainMenu()
        Me.menuDone = New System.Windows.Forms.MenuItem()
        Me.MenuCancel = New System.Windows.Forms.MenuItem()
        Me.lstPlotSpecies = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'mainMenufrmPlotSpecies
        '
        Me.mainMenufrmPlotSpecies.MenuItems.Add(Me.menuDone)
        Me.mainMenufrmPlotSpecies.MenuItems.Add(Me.MenuCancel)
        '
        'menuDone
        '
        Me.menuDone.Text = "Done"
        '
        'MenuCancel
        '
        Me.MenuCancel.Text = "Cancel"
        '
        'lstPlotSpecies
        '
        Me.lstPlotSpecies.Location = New System.Drawing.Point(14, 38)
        Me.lstPlotSpecies.Name = "lstPlotSpecies"
        Me.lstPlotSpecies.Size = New System.Drawing.Size(209, 142)
        Me.lstPlotSpecies.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 23)
        Me.Label1.Text = "Current Plot Species List"
        '
        'frmPlotSpList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstPlotSpecies)
        Me.Menu = Me.mainMenufrmPlotSpecies
        Me.MinimizeBox = False
        Me.Name = "frmPlotSpList"
        Me.Text = "TransIn: Plot Species List"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstPlotSpecies As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents menuDone As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCancel As System.Windows.Forms.MenuItem
End Class
