<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataEdit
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
        Me.lbName = New System.Windows.Forms.Label()
        Me.lbCode = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdTeikei2 = New System.Windows.Forms.Button()
        Me.cmdTeikei1 = New System.Windows.Forms.Button()
        Me.cmbImageType = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdSansyo = New System.Windows.Forms.Button()
        Me.pictDrug = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCaution = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKigo = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtType = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtColor = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKono = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFileName = New WakoTextBoxEx.WakoTextBoxEx()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pictDrug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbName)
        Me.GroupBox1.Controls.Add(Me.lbCode)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(767, 47)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "薬品情報"
        '
        'lbName
        '
        Me.lbName.Location = New System.Drawing.Point(157, 19)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(553, 19)
        Me.lbName.TabIndex = 1
        Me.lbName.Text = "*"
        '
        'lbCode
        '
        Me.lbCode.Location = New System.Drawing.Point(7, 19)
        Me.lbCode.Name = "lbCode"
        Me.lbCode.Size = New System.Drawing.Size(128, 19)
        Me.lbCode.TabIndex = 0
        Me.lbCode.Text = "*"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(778, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(99, 38)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "保存(&S)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(778, 101)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 38)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdTeikei2)
        Me.GroupBox2.Controls.Add(Me.cmdTeikei1)
        Me.GroupBox2.Controls.Add(Me.cmbImageType)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmdSansyo)
        Me.GroupBox2.Controls.Add(Me.pictDrug)
        Me.GroupBox2.Controls.Add(Me.txtFileName)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtCaution)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtKigo)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtType)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtColor)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtKono)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 65)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(767, 473)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "詳細情報"
        '
        'cmdTeikei2
        '
        Me.cmdTeikei2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdTeikei2.Location = New System.Drawing.Point(239, 209)
        Me.cmdTeikei2.Name = "cmdTeikei2"
        Me.cmdTeikei2.Size = New System.Drawing.Size(73, 21)
        Me.cmdTeikei2.TabIndex = 16
        Me.cmdTeikei2.Text = "定型文2"
        Me.cmdTeikei2.UseVisualStyleBackColor = True
        '
        'cmdTeikei1
        '
        Me.cmdTeikei1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdTeikei1.Location = New System.Drawing.Point(160, 208)
        Me.cmdTeikei1.Name = "cmdTeikei1"
        Me.cmdTeikei1.Size = New System.Drawing.Size(73, 21)
        Me.cmdTeikei1.TabIndex = 15
        Me.cmdTeikei1.Text = "定型文1"
        Me.cmdTeikei1.UseVisualStyleBackColor = True
        '
        'cmbImageType
        '
        Me.cmbImageType.FormattingEnabled = True
        Me.cmbImageType.Items.AddRange(New Object() {"1-裸体", "2-ＰＴＰ包装", "3-その他"})
        Me.cmbImageType.Location = New System.Drawing.Point(625, 418)
        Me.cmbImageType.Name = "cmbImageType"
        Me.cmbImageType.Size = New System.Drawing.Size(129, 23)
        Me.cmbImageType.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(552, 421)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "画像種類"
        '
        'cmdSansyo
        '
        Me.cmdSansyo.Location = New System.Drawing.Point(688, 355)
        Me.cmdSansyo.Name = "cmdSansyo"
        Me.cmdSansyo.Size = New System.Drawing.Size(72, 32)
        Me.cmdSansyo.TabIndex = 12
        Me.cmdSansyo.Text = "参照(&B)"
        Me.cmdSansyo.UseVisualStyleBackColor = True
        '
        'pictDrug
        '
        Me.pictDrug.Location = New System.Drawing.Point(392, 364)
        Me.pictDrug.Name = "pictDrug"
        Me.pictDrug.Size = New System.Drawing.Size(144, 103)
        Me.pictDrug.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictDrug.TabIndex = 12
        Me.pictDrug.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(389, 310)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "画像ファイル名"
        '
        'txtCaution
        '
        Me.txtCaution.BackColor = System.Drawing.Color.White
        Me.txtCaution.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtCaution.Location = New System.Drawing.Point(10, 233)
        Me.txtCaution.Multiline = True
        Me.txtCaution.Name = "txtCaution"
        Me.txtCaution.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCaution.OutBackColor = System.Drawing.Color.White
        Me.txtCaution.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCaution.Size = New System.Drawing.Size(750, 61)
        Me.txtCaution.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 215)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "注意事項"
        '
        'txtKigo
        '
        Me.txtKigo.BackColor = System.Drawing.Color.White
        Me.txtKigo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKigo.Location = New System.Drawing.Point(10, 328)
        Me.txtKigo.Multiline = True
        Me.txtKigo.Name = "txtKigo"
        Me.txtKigo.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKigo.OutBackColor = System.Drawing.Color.White
        Me.txtKigo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKigo.Size = New System.Drawing.Size(363, 86)
        Me.txtKigo.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 310)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "記号"
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.Color.White
        Me.txtType.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtType.Location = New System.Drawing.Point(392, 140)
        Me.txtType.Multiline = True
        Me.txtType.Name = "txtType"
        Me.txtType.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtType.OutBackColor = System.Drawing.Color.White
        Me.txtType.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtType.Size = New System.Drawing.Size(369, 62)
        Me.txtType.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(389, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "形"
        '
        'txtColor
        '
        Me.txtColor.BackColor = System.Drawing.Color.White
        Me.txtColor.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtColor.Location = New System.Drawing.Point(10, 140)
        Me.txtColor.Multiline = True
        Me.txtColor.Name = "txtColor"
        Me.txtColor.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtColor.OutBackColor = System.Drawing.Color.White
        Me.txtColor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtColor.Size = New System.Drawing.Size(363, 62)
        Me.txtColor.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "色"
        '
        'txtKono
        '
        Me.txtKono.BackColor = System.Drawing.Color.White
        Me.txtKono.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKono.Location = New System.Drawing.Point(10, 36)
        Me.txtKono.Multiline = True
        Me.txtKono.Name = "txtKono"
        Me.txtKono.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKono.OutBackColor = System.Drawing.Color.White
        Me.txtKono.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKono.Size = New System.Drawing.Size(751, 73)
        Me.txtKono.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "効能効果"
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.Color.White
        Me.txtFileName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName.Location = New System.Drawing.Point(392, 328)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFileName.OutBackColor = System.Drawing.Color.White
        Me.txtFileName.Size = New System.Drawing.Size(369, 22)
        Me.txtFileName.TabIndex = 11
        '
        'frmDataEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(889, 550)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ編集"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pictDrug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbName As System.Windows.Forms.Label
    Friend WithEvents lbCode As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKigo As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtType As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtColor As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKono As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCaution As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pictDrug As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSansyo As System.Windows.Forms.Button
    Friend WithEvents cmbImageType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdTeikei2 As System.Windows.Forms.Button
    Friend WithEvents cmdTeikei1 As System.Windows.Forms.Button
    Friend WithEvents txtFileName As WakoTextBoxEx.WakoTextBoxEx
End Class
