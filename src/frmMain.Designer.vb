<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtCartella = New System.Windows.Forms.TextBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.btnCompact = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.File = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Before = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.After = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.gbFolder = New System.Windows.Forms.GroupBox()
        Me.cbSubFolder = New System.Windows.Forms.CheckBox()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFolder.SuspendLayout()
        Me.SuspendLayout()
        '
        'fbd
        '
        Me.fbd.Description = "fbdDescription"
        Me.fbd.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.fbd.ShowNewFolderButton = False
        '
        'txtCartella
        '
        Me.txtCartella.Location = New System.Drawing.Point(6, 19)
        Me.txtCartella.Name = "txtCartella"
        Me.txtCartella.Size = New System.Drawing.Size(541, 20)
        Me.txtCartella.TabIndex = 0
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Location = New System.Drawing.Point(553, 17)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(75, 23)
        Me.btnSfoglia.TabIndex = 1
        Me.btnSfoglia.Text = "btnSfogliaText"
        Me.btnSfoglia.UseVisualStyleBackColor = True
        '
        'btnCompact
        '
        Me.btnCompact.Location = New System.Drawing.Point(146, 93)
        Me.btnCompact.Name = "btnCompact"
        Me.btnCompact.Size = New System.Drawing.Size(634, 47)
        Me.btnCompact.TabIndex = 3
        Me.btnCompact.Text = "btnCompactText"
        Me.btnCompact.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(705, 527)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(75, 23)
        Me.btnEsci.TabIndex = 4
        Me.btnEsci.Text = "btnEsciText"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.File, Me.Before, Me.After})
        Me.dgv.Location = New System.Drawing.Point(12, 146)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(768, 375)
        Me.dgv.TabIndex = 0
        '
        'File
        '
        Me.File.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.File.DefaultCellStyle = DataGridViewCellStyle1
        Me.File.FillWeight = 60.0!
        Me.File.HeaderText = "dgvFile"
        Me.File.Name = "File"
        Me.File.ReadOnly = True
        '
        'Before
        '
        Me.Before.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Before.DefaultCellStyle = DataGridViewCellStyle2
        Me.Before.FillWeight = 20.0!
        Me.Before.HeaderText = "dgvBefore"
        Me.Before.Name = "Before"
        Me.Before.ReadOnly = True
        '
        'After
        '
        Me.After.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.After.DefaultCellStyle = DataGridViewCellStyle3
        Me.After.FillWeight = 20.0!
        Me.After.HeaderText = "dgvAfter"
        Me.After.Name = "After"
        Me.After.ReadOnly = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(12, 532)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 13)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "lblStatus"
        '
        'pbMain
        '
        Me.pbMain.Image = Global.MdbCompact.My.Resources.Resources.imgMdbcompact
        Me.pbMain.Location = New System.Drawing.Point(12, 12)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(128, 128)
        Me.pbMain.TabIndex = 8
        Me.pbMain.TabStop = False
        '
        'gbFolder
        '
        Me.gbFolder.Controls.Add(Me.btnSfoglia)
        Me.gbFolder.Controls.Add(Me.txtCartella)
        Me.gbFolder.Location = New System.Drawing.Point(146, 12)
        Me.gbFolder.Name = "gbFolder"
        Me.gbFolder.Size = New System.Drawing.Size(634, 51)
        Me.gbFolder.TabIndex = 1
        Me.gbFolder.TabStop = False
        Me.gbFolder.Text = "gbFolderText"
        '
        'cbSubFolder
        '
        Me.cbSubFolder.AutoSize = True
        Me.cbSubFolder.Checked = True
        Me.cbSubFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSubFolder.Location = New System.Drawing.Point(147, 70)
        Me.cbSubFolder.Name = "cbSubFolder"
        Me.cbSubFolder.Size = New System.Drawing.Size(107, 17)
        Me.cbSubFolder.TabIndex = 2
        Me.cbSubFolder.Text = "cbSubFolderText"
        Me.cbSubFolder.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 562)
        Me.Controls.Add(Me.cbSubFolder)
        Me.Controls.Add(Me.gbFolder)
        Me.Controls.Add(Me.pbMain)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnCompact)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMain"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFolder.ResumeLayout(False)
        Me.gbFolder.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtCartella As System.Windows.Forms.TextBox
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents btnCompact As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pbMain As System.Windows.Forms.PictureBox
    Friend WithEvents gbFolder As System.Windows.Forms.GroupBox
    Friend WithEvents cbSubFolder As System.Windows.Forms.CheckBox
    Friend WithEvents File As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Before As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents After As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
