<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnyDeskList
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnyDeskList))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.cmd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cboLimit = New System.Windows.Forms.ToolStripComboBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyIDToMemoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAllToMemoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblListCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdRefresh, Me.ToolStripSeparator2, Me.ToolStripLabel3, Me.txtSearch, Me.cmd, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.cboLimit, Me.lblListCount})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1248, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(84, 22)
        Me.cmdRefresh.Text = "Refresh List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripLabel3.Text = "Search String:"
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 25)
        Me.txtSearch.TextBox.MinimumSize = New System.Drawing.Size(100, 0) 'Mono sizes a ToolStripTextBox by its text; this keeps its width
        '
        'cmd
        '
        Me.cmd.Image = CType(resources.GetObject("cmd.Image"), System.Drawing.Image)
        Me.cmd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd.Name = "cmd"
        Me.cmd.Size = New System.Drawing.Size(56, 22)
        Me.cmd.Text = "Seach"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(64, 22)
        Me.ToolStripLabel2.Text = "Limit List to:"
        '
        'cboLimit
        '
        Me.cboLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLimit.Items.AddRange(New Object() {"50", "100", "200", "500", "1000", "5000"})
        Me.cboLimit.Name = "cboLimit"
        Me.cboLimit.Size = New System.Drawing.Size(121, 25)
        '
        'ListView1
        '
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Location = New System.Drawing.Point(0, 25)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1248, 444)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyIDToMemoryToolStripMenuItem, Me.CopyAllToMemoryToolStripMenuItem, Me.ToolStripMenuItem1, Me.ConnectToIDToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(170, 76)
        '
        'CopyIDToMemoryToolStripMenuItem
        '
        Me.CopyIDToMemoryToolStripMenuItem.Name = "CopyIDToMemoryToolStripMenuItem"
        Me.CopyIDToMemoryToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.CopyIDToMemoryToolStripMenuItem.Text = "Copy ID to Memory"
        '
        'CopyAllToMemoryToolStripMenuItem
        '
        Me.CopyAllToMemoryToolStripMenuItem.Name = "CopyAllToMemoryToolStripMenuItem"
        Me.CopyAllToMemoryToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.CopyAllToMemoryToolStripMenuItem.Text = "Copy All To Memory"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(166, 6)
        '
        'ConnectToIDToolStripMenuItem
        '
        Me.ConnectToIDToolStripMenuItem.Name = "ConnectToIDToolStripMenuItem"
        Me.ConnectToIDToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ConnectToIDToolStripMenuItem.Text = "Connect To This PC"
        '
        'lblListCount
        '
        Me.lblListCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblListCount.Name = "lblListCount"
        Me.lblListCount.Size = New System.Drawing.Size(68, 22)
        Me.lblListCount.Text = "List Count: 0"
        '
        'frmAnyDeskList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1248, 469)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAnyDeskList"
        Me.Text = "AnyDesk List"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cmdRefresh As ToolStripButton
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents cboLimit As ToolStripComboBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CopyIDToMemoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyAllToMemoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents txtSearch As ToolStripTextBox
    Friend WithEvents cmd As ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ConnectToIDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblListCount As ToolStripLabel
End Class
