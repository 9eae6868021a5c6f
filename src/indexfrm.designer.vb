<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class indexfrm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.IndexListBox = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.IndexCancelButton = New System.Windows.Forms.Button()
        Me.IndexOKButton = New System.Windows.Forms.Button()
        Me.IndexCheckBox = New System.Windows.Forms.CheckBox()
        Me.SearchFoodTextBox = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IndexListBox
        '
        Me.IndexListBox.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.IndexListBox.FormattingEnabled = True
        Me.IndexListBox.ItemHeight = 15
        Me.IndexListBox.Items.AddRange(New Object() {"穀類", "いも及びでん粉類", "砂糖及び甘味類", "豆類", "種実類", "野菜類", "果実類", "きのこ類", "藻類", "魚介類", "肉類", "卵類", "乳類", "油脂類", "菓子類", "し好飲料類", "調味料及び香辛料類", "調理加工食品類"})
        Me.IndexListBox.Location = New System.Drawing.Point(0, 31)
        Me.IndexListBox.Name = "IndexListBox"
        Me.IndexListBox.Size = New System.Drawing.Size(143, 274)
        Me.IndexListBox.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.IndexCancelButton, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.IndexOKButton, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 307)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(143, 33)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'IndexCancelButton
        '
        Me.IndexCancelButton.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.IndexCancelButton.Location = New System.Drawing.Point(74, 3)
        Me.IndexCancelButton.Name = "IndexCancelButton"
        Me.IndexCancelButton.Size = New System.Drawing.Size(65, 27)
        Me.IndexCancelButton.TabIndex = 2
        Me.IndexCancelButton.Text = "キャンセル"
        Me.IndexCancelButton.UseVisualStyleBackColor = True
        '
        'IndexOKButton
        '
        Me.IndexOKButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.IndexOKButton.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.IndexOKButton.Location = New System.Drawing.Point(3, 3)
        Me.IndexOKButton.Name = "IndexOKButton"
        Me.IndexOKButton.Size = New System.Drawing.Size(65, 27)
        Me.IndexOKButton.TabIndex = 1
        Me.IndexOKButton.Text = "選択"
        Me.IndexOKButton.UseVisualStyleBackColor = True
        '
        'IndexCheckBox
        '
        Me.IndexCheckBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.IndexCheckBox.AutoSize = True
        Me.IndexCheckBox.Checked = True
        Me.IndexCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IndexCheckBox.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.IndexCheckBox.Location = New System.Drawing.Point(19, 342)
        Me.IndexCheckBox.Name = "IndexCheckBox"
        Me.IndexCheckBox.Size = New System.Drawing.Size(111, 19)
        Me.IndexCheckBox.TabIndex = 11
        Me.IndexCheckBox.Text = "いつも手前に表示"
        Me.IndexCheckBox.UseVisualStyleBackColor = True
        '
        'SearchFoodTextBox
        '
        Me.SearchFoodTextBox.Location = New System.Drawing.Point(3, 6)
        Me.SearchFoodTextBox.Name = "SearchFoodTextBox"
        Me.SearchFoodTextBox.Size = New System.Drawing.Size(137, 19)
        Me.SearchFoodTextBox.TabIndex = 12
        '
        'indexfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(143, 361)
        Me.Controls.Add(Me.SearchFoodTextBox)
        Me.Controls.Add(Me.IndexCheckBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.IndexListBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "indexfrm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "検索・目次"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IndexListBox As System.Windows.Forms.ListBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents IndexOKButton As System.Windows.Forms.Button
    Friend WithEvents IndexCancelButton As System.Windows.Forms.Button
    Friend WithEvents IndexCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SearchFoodTextBox As System.Windows.Forms.TextBox
End Class
