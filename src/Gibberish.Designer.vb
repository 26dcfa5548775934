<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gibberish
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.xGibberishRTB = New System.Windows.Forms.RichTextBox
        Me.xMakeGibberish = New System.Windows.Forms.Button
        Me.xChangeWordsButton = New System.Windows.Forms.Button
        Me.xOpenDictFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.FileLoadDictMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.FileExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.EditUndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'xGibberishRTB
        '
        Me.xGibberishRTB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xGibberishRTB.Location = New System.Drawing.Point(12, 27)
        Me.xGibberishRTB.Name = "xGibberishRTB"
        Me.xGibberishRTB.Size = New System.Drawing.Size(590, 289)
        Me.xGibberishRTB.TabIndex = 0
        Me.xGibberishRTB.Text = ""
        '
        'xMakeGibberish
        '
        Me.xMakeGibberish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xMakeGibberish.Location = New System.Drawing.Point(416, 334)
        Me.xMakeGibberish.Name = "xMakeGibberish"
        Me.xMakeGibberish.Size = New System.Drawing.Size(90, 23)
        Me.xMakeGibberish.TabIndex = 1
        Me.xMakeGibberish.Text = "Make &Gibberish"
        Me.xMakeGibberish.UseVisualStyleBackColor = True
        '
        'xChangeWordsButton
        '
        Me.xChangeWordsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xChangeWordsButton.Location = New System.Drawing.Point(512, 334)
        Me.xChangeWordsButton.Name = "xChangeWordsButton"
        Me.xChangeWordsButton.Size = New System.Drawing.Size(90, 23)
        Me.xChangeWordsButton.TabIndex = 2
        Me.xChangeWordsButton.Text = "&Change Words"
        Me.xChangeWordsButton.UseVisualStyleBackColor = True
        '
        'xOpenDictFileDialog
        '
        Me.xOpenDictFileDialog.Filter = "All Files (*.*)|*.*"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(614, 24)
        Me.MenuStrip.TabIndex = 3
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileLoadDictMenuItem, Me.ToolStripMenuItem1, Me.FileExitMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(35, 20)
        Me.FileMenu.Text = "&File"
        '
        'FileLoadDictMenuItem
        '
        Me.FileLoadDictMenuItem.Name = "FileLoadDictMenuItem"
        Me.FileLoadDictMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FileLoadDictMenuItem.Text = "&Load Dictionary"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(156, 6)
        '
        'FileExitMenuItem
        '
        Me.FileExitMenuItem.Name = "FileExitMenuItem"
        Me.FileExitMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FileExitMenuItem.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditUndoMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(37, 20)
        Me.EditMenu.Text = "&Edit"
        '
        'EditUndoMenuItem
        '
        Me.EditUndoMenuItem.Name = "EditUndoMenuItem"
        Me.EditUndoMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.EditUndoMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.EditUndoMenuItem.Text = "&Undo"
        '
        'Gibberish
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 369)
        Me.Controls.Add(Me.xChangeWordsButton)
        Me.Controls.Add(Me.xMakeGibberish)
        Me.Controls.Add(Me.xGibberishRTB)
        Me.Controls.Add(Me.MenuStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Gibberish"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gibberish"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents xGibberishRTB As System.Windows.Forms.RichTextBox
    Friend WithEvents xMakeGibberish As System.Windows.Forms.Button
    Friend WithEvents xChangeWordsButton As System.Windows.Forms.Button
    Friend WithEvents xOpenDictFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileLoadDictMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUndoMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
