<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIkkatuImage
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbCode = New System.Windows.Forms.Label()
        Me.lbName = New System.Windows.Forms.Label()
        Me.chkManual = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pictDrug2 = New System.Windows.Forms.PictureBox()
        Me.pictDrug = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSansyo = New System.Windows.Forms.Button()
        Me.txtForder = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pictDrug2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictDrug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbCode)
        Me.GroupBox1.Controls.Add(Me.lbName)
        Me.GroupBox1.Controls.Add(Me.chkManual)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.pictDrug2)
        Me.GroupBox1.Controls.Add(Me.pictDrug)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo)
        Me.GroupBox1.Controls.Add(Me.txtForder)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(566, 239)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "作業の指定"
        '
        'lbCode
        '
        Me.lbCode.Location = New System.Drawing.Point(17, 209)
        Me.lbCode.Name = "lbCode"
        Me.lbCode.Size = New System.Drawing.Size(118, 19)
        Me.lbCode.TabIndex = 21
        Me.lbCode.Text = "*"
        '
        'lbName
        '
        Me.lbName.Location = New System.Drawing.Point(141, 209)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(378, 19)
        Me.lbName.TabIndex = 20
        Me.lbName.Text = "*"
        '
        'chkManual
        '
        Me.chkManual.AutoSize = True
        Me.chkManual.Location = New System.Drawing.Point(384, 121)
        Me.chkManual.Name = "chkManual"
        Me.chkManual.Size = New System.Drawing.Size(156, 19)
        Me.chkManual.TabIndex = 19
        Me.chkManual.Text = "確認しながら置換する"
        Me.chkManual.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(168, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 19)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "⇒"
        '
        'pictDrug2
        '
        Me.pictDrug2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictDrug2.Location = New System.Drawing.Point(18, 103)
        Me.pictDrug2.Name = "pictDrug2"
        Me.pictDrug2.Size = New System.Drawing.Size(144, 103)
        Me.pictDrug2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictDrug2.TabIndex = 17
        Me.pictDrug2.TabStop = False
        '
        'pictDrug
        '
        Me.pictDrug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictDrug.Location = New System.Drawing.Point(202, 103)
        Me.pictDrug.Name = "pictDrug"
        Me.pictDrug.Size = New System.Drawing.Size(144, 103)
        Me.pictDrug.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictDrug.TabIndex = 13
        Me.pictDrug.TabStop = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(17, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(457, 22)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "※一括置換する画像ファイルは、レセ電算コード.jpgで作成して配置下さい。"
        '
        'cmdSansyo
        '
        Me.cmdSansyo.Location = New System.Drawing.Point(489, 70)
        Me.cmdSansyo.Name = "cmdSansyo"
        Me.cmdSansyo.Size = New System.Drawing.Size(68, 30)
        Me.cmdSansyo.TabIndex = 15
        Me.cmdSansyo.Text = "参照(&B)"
        Me.cmdSansyo.UseVisualStyleBackColor = True
        '
        'txtForder
        '
        Me.txtForder.BackColor = System.Drawing.Color.White
        Me.txtForder.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtForder.Location = New System.Drawing.Point(20, 42)
        Me.txtForder.Name = "txtForder"
        Me.txtForder.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtForder.OutBackColor = System.Drawing.Color.White
        Me.txtForder.Size = New System.Drawing.Size(537, 22)
        Me.txtForder.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "画像一括処理用のファイルがあるフォルダー"
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(587, 19)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(99, 43)
        Me.cmdStart.TabIndex = 1
        Me.cmdStart.Text = "開始(&S)"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(587, 91)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(99, 43)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "閉じる(&C)"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvData)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 259)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 312)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "処理結果"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Location = New System.Drawing.Point(6, 21)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(551, 285)
        Me.dgvData.TabIndex = 0
        '
        'cmdOut
        '
        Me.cmdOut.Location = New System.Drawing.Point(587, 270)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.Size = New System.Drawing.Size(99, 43)
        Me.cmdOut.TabIndex = 4
        Me.cmdOut.Text = "CSV出力(&O)"
        Me.cmdOut.UseVisualStyleBackColor = True
        '
        'frmIkkatuImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 574)
        Me.Controls.Add(Me.cmdOut)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIkkatuImage"
        Me.Text = "薬剤情報の画像一括変更"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pictDrug2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictDrug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtForder As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents cmdOut As System.Windows.Forms.Button
    Friend WithEvents pictDrug As System.Windows.Forms.PictureBox
    Friend WithEvents chkManual As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pictDrug2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbName As System.Windows.Forms.Label
    Friend WithEvents lbCode As System.Windows.Forms.Label
End Class
