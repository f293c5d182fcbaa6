<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnyPhone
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnyPhone))
        Me.GroupBoxAccounts = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstAccounts = New System.Windows.Forms.ListView()
        Me.GroupBoxFilters = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAnyPhone = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.GroupBoxAccounts.SuspendLayout()
        Me.GroupBoxFilters.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxAccounts
        '
        Me.GroupBoxAccounts.Controls.Add(Me.cmdStop)
        Me.GroupBoxAccounts.Controls.Add(Me.Label2)
        Me.GroupBoxAccounts.Controls.Add(Me.lstAccounts)
        Me.GroupBoxAccounts.Location = New System.Drawing.Point(12, 73)
        Me.GroupBoxAccounts.Name = "GroupBoxAccounts"
        Me.GroupBoxAccounts.Size = New System.Drawing.Size(563, 382)
        Me.GroupBoxAccounts.TabIndex = 2
        Me.GroupBoxAccounts.TabStop = False
        Me.GroupBoxAccounts.Text = "Found Profiles"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(221, 364)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Double-Click to select"
        '
        'lstAccounts
        '
        Me.lstAccounts.HideSelection = False
        Me.lstAccounts.Location = New System.Drawing.Point(16, 19)
        Me.lstAccounts.Name = "lstAccounts"
        Me.lstAccounts.Size = New System.Drawing.Size(530, 342)
        Me.lstAccounts.TabIndex = 0
        Me.lstAccounts.UseCompatibleStateImageBehavior = False
        '
        'GroupBoxFilters
        '
        Me.GroupBoxFilters.Controls.Add(Me.Label1)
        Me.GroupBoxFilters.Controls.Add(Me.txtAnyPhone)
        Me.GroupBoxFilters.Controls.Add(Me.Label10)
        Me.GroupBoxFilters.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxFilters.Name = "GroupBoxFilters"
        Me.GroupBoxFilters.Size = New System.Drawing.Size(563, 55)
        Me.GroupBoxFilters.TabIndex = 3
        Me.GroupBoxFilters.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(404, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "then press ENTER"
        '
        'txtAnyPhone
        '
        Me.txtAnyPhone.Location = New System.Drawing.Point(236, 19)
        Me.txtAnyPhone.Name = "txtAnyPhone"
        Me.txtAnyPhone.Size = New System.Drawing.Size(162, 20)
        Me.txtAnyPhone.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(186, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Search any part of a Name or Number"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'cmdStop
        '
        Me.cmdStop.Location = New System.Drawing.Point(214, 161)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(128, 23)
        Me.cmdStop.TabIndex = 4
        Me.cmdStop.Text = "&Stop Loading"
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'frmAnyPhone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 465)
        Me.Controls.Add(Me.GroupBoxFilters)
        Me.Controls.Add(Me.GroupBoxAccounts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnyPhone"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Any Phone"
        Me.GroupBoxAccounts.ResumeLayout(False)
        Me.GroupBoxAccounts.PerformLayout()
        Me.GroupBoxFilters.ResumeLayout(False)
        Me.GroupBoxFilters.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxAccounts As GroupBox
    Friend WithEvents lstAccounts As ListView
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBoxFilters As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtAnyPhone As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents cmdStop As Button
End Class
