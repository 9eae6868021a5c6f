<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class weightfrm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SizeGet = New System.Windows.Forms.ComboBox()
        Me.WeightGet = New System.Windows.Forms.ComboBox()
        Me.UnitGet = New System.Windows.Forms.ComboBox()
        Me.WeightOKButton = New System.Windows.Forms.Button()
        Me.WeightCancelButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.WeightInput = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "サイズ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(151, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "数量"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(235, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "単位"
        '
        'SizeGet
        '
        Me.SizeGet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeGet.FormattingEnabled = True
        Me.SizeGet.Location = New System.Drawing.Point(4, 20)
        Me.SizeGet.Name = "SizeGet"
        Me.SizeGet.Size = New System.Drawing.Size(140, 20)
        Me.SizeGet.TabIndex = 3
        '
        'WeightGet
        '
        Me.WeightGet.FormattingEnabled = True
        Me.WeightGet.Location = New System.Drawing.Point(153, 20)
        Me.WeightGet.Name = "WeightGet"
        Me.WeightGet.Size = New System.Drawing.Size(75, 20)
        Me.WeightGet.TabIndex = 4
        '
        'UnitGet
        '
        Me.UnitGet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UnitGet.FormattingEnabled = True
        Me.UnitGet.Location = New System.Drawing.Point(237, 20)
        Me.UnitGet.Name = "UnitGet"
        Me.UnitGet.Size = New System.Drawing.Size(68, 20)
        Me.UnitGet.TabIndex = 5
        '
        'WeightOKButton
        '
        Me.WeightOKButton.Location = New System.Drawing.Point(169, 49)
        Me.WeightOKButton.Name = "WeightOKButton"
        Me.WeightOKButton.Size = New System.Drawing.Size(65, 27)
        Me.WeightOKButton.TabIndex = 9
        Me.WeightOKButton.Text = "OK"
        Me.WeightOKButton.UseVisualStyleBackColor = True
        '
        'WeightCancelButton
        '
        Me.WeightCancelButton.Location = New System.Drawing.Point(240, 49)
        Me.WeightCancelButton.Name = "WeightCancelButton"
        Me.WeightCancelButton.Size = New System.Drawing.Size(65, 27)
        Me.WeightCancelButton.TabIndex = 10
        Me.WeightCancelButton.Text = "キャンセル"
        Me.WeightCancelButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label4.Location = New System.Drawing.Point(15, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "重量"
        '
        'WeightInput
        '
        Me.WeightInput.Location = New System.Drawing.Point(48, 53)
        Me.WeightInput.Name = "WeightInput"
        Me.WeightInput.Size = New System.Drawing.Size(68, 19)
        Me.WeightInput.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label5.Location = New System.Drawing.Point(122, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "g"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(4, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(140, 30)
        Me.Panel1.TabIndex = 14
        '
        'weightfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 79)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.WeightInput)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.WeightCancelButton)
        Me.Controls.Add(Me.WeightOKButton)
        Me.Controls.Add(Me.UnitGet)
        Me.Controls.Add(Me.WeightGet)
        Me.Controls.Add(Me.SizeGet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "weightfrm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "重量設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents SizeGet As ComboBox
    Friend WithEvents WeightGet As ComboBox
    Friend WithEvents UnitGet As ComboBox
    Friend WithEvents WeightOKButton As Button
    Friend WithEvents WeightCancelButton As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents WeightInput As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel1 As Panel
End Class
