<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirSelect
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
    Private mainmenufrmData As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainmenufrmData = New System.Windows.Forms.MainMenu()
        Me.menuDone = New System.Windows.Forms.MenuItem()
        Me.menuCancel = New System.Windows.Forms.MenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.treDirectory = New System.Windows.Forms.TreeView()
        Me.SuspendLayout()
        '
        'mainmenufrmData
        '
        Me.mainmenufrmData.MenuItems.Add(Me.menuDone)
        Me.mainmenufrmData.MenuItems.Add(Me.menuCancel)
        '
        'menuDone
        '
        Me.menuDone.Text = "Done"
        '
        'menuCancel
        '
        Me.menuCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 19)
        Me.Label1.Text = "Select Path"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(7, 21)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtPath.Size = New System.Drawing.Size(210, 21)
        Me.txtPath.TabIndex = 1
        '
        'treDirectory
        '
        Me.treDirectory.Location = New System.Drawing.Point(7, 63)
        Me.treDirectory.Name = "treDirectory"
        Me.treDirectory.Size = New System.Drawing.Size(210, 137)
        Me.treDirectory.TabIndex = 6
        '
        'frmDirSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.treDirectory)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainmenufrmData
        Me.Name = "frmDirSelect"
        Me.Text = "TransIn: Select Data Path"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents treDirectory As System.Windows.Forms.TreeView
    Friend WithEvents menuDone As System.Windows.Forms.MenuItem
    Friend WithEvents menuCancel As System.Windows.Forms.MenuItem
End Class
