<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RollBack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RollBack))
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_undo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_selection = New System.Windows.Forms.TextBox()
        Me.lv = New System.Windows.Forms.ListView()
        Me.RestorePoint = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GameInstance = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Regret = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MadeBy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MoveNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Target = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OpponentLastMoveNr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OppenentLastMove = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pct_dambord = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pct_dambord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(520, 295)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(67, 27)
        Me.btn_cancel.TabIndex = 3
        Me.btn_cancel.Text = "&Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_undo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_selection)
        Me.GroupBox1.Controls.Add(Me.lv)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(468, 322)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Available Restore Points (max the last 20 moves), the most recent on top"
        '
        'btn_undo
        '
        Me.btn_undo.Image = CType(resources.GetObject("btn_undo.Image"), System.Drawing.Image)
        Me.btn_undo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_undo.Location = New System.Drawing.Point(368, 273)
        Me.btn_undo.Name = "btn_undo"
        Me.btn_undo.Size = New System.Drawing.Size(72, 36)
        Me.btn_undo.TabIndex = 2
        Me.btn_undo.Text = "&Undo"
        Me.btn_undo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_undo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 267)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Restore Game to "
        '
        'txt_selection
        '
        Me.txt_selection.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_selection.Location = New System.Drawing.Point(27, 283)
        Me.txt_selection.Name = "txt_selection"
        Me.txt_selection.ReadOnly = True
        Me.txt_selection.Size = New System.Drawing.Size(313, 20)
        Me.txt_selection.TabIndex = 1
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.RestorePoint, Me.GameInstance, Me.Regret, Me.MadeBy, Me.MoveNumber, Me.Target, Me.OpponentLastMoveNr, Me.OppenentLastMove})
        Me.lv.FullRowSelect = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(27, 19)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(414, 229)
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'RestorePoint
        '
        Me.RestorePoint.Text = "Restore Point"
        Me.RestorePoint.Width = 77
        '
        'GameInstance
        '
        Me.GameInstance.Text = "Game Inst."
        Me.GameInstance.Width = 65
        '
        'Regret
        '
        Me.Regret.Text = "Regretted Move"
        Me.Regret.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Regret.Width = 89
        '
        'MadeBy
        '
        Me.MadeBy.Text = "Made by"
        Me.MadeBy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MoveNumber
        '
        Me.MoveNumber.Text = "Prev. Move Nr"
        Me.MoveNumber.Width = 82
        '
        'Target
        '
        Me.Target.Text = "Prev. Move"
        Me.Target.Width = 80
        '
        'OpponentLastMoveNr
        '
        Me.OpponentLastMoveNr.Text = "Opponent Prev. Move Nr"
        Me.OpponentLastMoveNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OpponentLastMoveNr.Width = 140
        '
        'OppenentLastMove
        '
        Me.OppenentLastMove.Text = "Opponent Prev. Move"
        Me.OppenentLastMove.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OppenentLastMove.Width = 120
        '
        'pct_dambord
        '
        Me.pct_dambord.Image = CType(resources.GetObject("pct_dambord.Image"), System.Drawing.Image)
        Me.pct_dambord.Location = New System.Drawing.Point(495, 28)
        Me.pct_dambord.Name = "pct_dambord"
        Me.pct_dambord.Size = New System.Drawing.Size(91, 86)
        Me.pct_dambord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pct_dambord.TabIndex = 3
        Me.pct_dambord.TabStop = False
        '
        'RollBack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.pct_dambord)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RollBack"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rollback to Previous Move"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pct_dambord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents RestorePoint As System.Windows.Forms.ColumnHeader
    Friend WithEvents MadeBy As System.Windows.Forms.ColumnHeader
    Friend WithEvents MoveNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents Target As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_selection As System.Windows.Forms.TextBox
    Friend WithEvents btn_undo As System.Windows.Forms.Button
    Friend WithEvents Regret As System.Windows.Forms.ColumnHeader
    Friend WithEvents pct_dambord As System.Windows.Forms.PictureBox
    Friend WithEvents OpponentLastMoveNr As System.Windows.Forms.ColumnHeader
    Friend WithEvents OppenentLastMove As System.Windows.Forms.ColumnHeader
    Friend WithEvents GameInstance As System.Windows.Forms.ColumnHeader
End Class
