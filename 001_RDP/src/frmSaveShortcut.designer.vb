<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveShortcut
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaveShortcut))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPathOfExe = New System.Windows.Forms.TextBox()
        Me.txtFolderToSaveShortcut = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNameOfShortcut = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIconLocation = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHotKey = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtArguments = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdFolderToSaveShortcut = New System.Windows.Forms.Button()
        Me.cmdCreateShortCut = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdIconLocation = New System.Windows.Forms.Button()
        Me.cmdPathOfExe = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Path of EXE"
        '
        'txtPathOfExe
        '
        Me.txtPathOfExe.Location = New System.Drawing.Point(146, 64)
        Me.txtPathOfExe.Name = "txtPathOfExe"
        Me.txtPathOfExe.Size = New System.Drawing.Size(454, 20)
        Me.txtPathOfExe.TabIndex = 3
        '
        'txtFolderToSaveShortcut
        '
        Me.txtFolderToSaveShortcut.Location = New System.Drawing.Point(146, 12)
        Me.txtFolderToSaveShortcut.Name = "txtFolderToSaveShortcut"
        Me.txtFolderToSaveShortcut.Size = New System.Drawing.Size(454, 20)
        Me.txtFolderToSaveShortcut.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Folder to save Shortcut in"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(146, 116)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(473, 20)
        Me.txtDescription.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Description"
        '
        'txtNameOfShortcut
        '
        Me.txtNameOfShortcut.Location = New System.Drawing.Point(146, 38)
        Me.txtNameOfShortcut.Name = "txtNameOfShortcut"
        Me.txtNameOfShortcut.Size = New System.Drawing.Size(473, 20)
        Me.txtNameOfShortcut.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Name of Shortcut"
        '
        'txtIconLocation
        '
        Me.txtIconLocation.Location = New System.Drawing.Point(146, 168)
        Me.txtIconLocation.Name = "txtIconLocation"
        Me.txtIconLocation.Size = New System.Drawing.Size(454, 20)
        Me.txtIconLocation.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Icon Location"
        '
        'txtHotKey
        '
        Me.txtHotKey.Location = New System.Drawing.Point(146, 142)
        Me.txtHotKey.Name = "txtHotKey"
        Me.txtHotKey.Size = New System.Drawing.Size(473, 20)
        Me.txtHotKey.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 145)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "HotKey"
        '
        'txtArguments
        '
        Me.txtArguments.Location = New System.Drawing.Point(146, 90)
        Me.txtArguments.Name = "txtArguments"
        Me.txtArguments.Size = New System.Drawing.Size(473, 20)
        Me.txtArguments.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Arguments"
        '
        'cmdFolderToSaveShortcut
        '
        Me.cmdFolderToSaveShortcut.Location = New System.Drawing.Point(606, 10)
        Me.cmdFolderToSaveShortcut.Name = "cmdFolderToSaveShortcut"
        Me.cmdFolderToSaveShortcut.Size = New System.Drawing.Size(17, 23)
        Me.cmdFolderToSaveShortcut.TabIndex = 1
        Me.cmdFolderToSaveShortcut.Text = "<"
        Me.cmdFolderToSaveShortcut.UseVisualStyleBackColor = True
        '
        'cmdCreateShortCut
        '
        Me.cmdCreateShortCut.Location = New System.Drawing.Point(482, 204)
        Me.cmdCreateShortCut.Name = "cmdCreateShortCut"
        Me.cmdCreateShortCut.Size = New System.Drawing.Size(118, 23)
        Me.cmdCreateShortCut.TabIndex = 10
        Me.cmdCreateShortCut.Text = "&Create ShortCut"
        Me.cmdCreateShortCut.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(401, 204)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdIconLocation
        '
        Me.cmdIconLocation.Location = New System.Drawing.Point(606, 166)
        Me.cmdIconLocation.Name = "cmdIconLocation"
        Me.cmdIconLocation.Size = New System.Drawing.Size(17, 23)
        Me.cmdIconLocation.TabIndex = 9
        Me.cmdIconLocation.Text = "<"
        Me.cmdIconLocation.UseVisualStyleBackColor = True
        '
        'cmdPathOfExe
        '
        Me.cmdPathOfExe.Location = New System.Drawing.Point(606, 62)
        Me.cmdPathOfExe.Name = "cmdPathOfExe"
        Me.cmdPathOfExe.Size = New System.Drawing.Size(17, 23)
        Me.cmdPathOfExe.TabIndex = 4
        Me.cmdPathOfExe.Text = "<"
        Me.cmdPathOfExe.UseVisualStyleBackColor = True
        '
        'frmSaveShortcut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 239)
        Me.Controls.Add(Me.cmdPathOfExe)
        Me.Controls.Add(Me.cmdIconLocation)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdCreateShortCut)
        Me.Controls.Add(Me.cmdFolderToSaveShortcut)
        Me.Controls.Add(Me.txtIconLocation)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtHotKey)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtArguments)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNameOfShortcut)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFolderToSaveShortcut)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPathOfExe)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaveShortcut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save Shortcut"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtPathOfExe As TextBox
    Friend WithEvents txtFolderToSaveShortcut As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtNameOfShortcut As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtIconLocation As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtHotKey As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtArguments As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmdFolderToSaveShortcut As Button
    Friend WithEvents cmdCreateShortCut As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdIconLocation As Button
    Friend WithEvents cmdPathOfExe As Button
End Class
