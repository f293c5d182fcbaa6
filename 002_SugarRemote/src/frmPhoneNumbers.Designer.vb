<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhoneNumbers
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
        Me.lstNumbers = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPhone = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAccountID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colContactID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdDial = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstNumbers
        '
        Me.lstNumbers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNumbers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colPhone, Me.colNumber, Me.colDate, Me.colAccountID, Me.colContactID})
        Me.lstNumbers.FullRowSelect = True
        Me.lstNumbers.HideSelection = False
        Me.lstNumbers.Location = New System.Drawing.Point(12, 12)
        Me.lstNumbers.MultiSelect = False
        Me.lstNumbers.Name = "lstNumbers"
        Me.lstNumbers.Size = New System.Drawing.Size(560, 258)
        Me.lstNumbers.TabIndex = 0
        Me.lstNumbers.UseCompatibleStateImageBehavior = False
        Me.lstNumbers.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 180
        '
        'colPhone
        '
        Me.colPhone.Text = "Phone"
        Me.colPhone.Width = 100
        '
        'colNumber
        '
        Me.colNumber.Text = "Number"
        Me.colNumber.Width = 130
        '
        'colDate
        '
        Me.colDate.Text = "Date"
        Me.colDate.Width = 130
        '
        'colAccountID
        '
        Me.colAccountID.Text = "AccountID"
        Me.colAccountID.Width = 0
        '
        'colContactID
        '
        Me.colContactID.Text = "ContactID"
        Me.colContactID.Width = 0
        '
        'cmdDial
        '
        Me.cmdDial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDial.Location = New System.Drawing.Point(416, 276)
        Me.cmdDial.Name = "cmdDial"
        Me.cmdDial.Size = New System.Drawing.Size(75, 23)
        Me.cmdDial.TabIndex = 1
        Me.cmdDial.Text = "&Dial"
        Me.cmdDial.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(497, 276)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmPhoneNumbers
        '
        Me.AcceptButton = Me.cmdDial
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(584, 311)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDial)
        Me.Controls.Add(Me.lstNumbers)
        Me.Name = "frmPhoneNumbers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Phone to Dial"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstNumbers As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPhone As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAccountID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colContactID As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDial As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
