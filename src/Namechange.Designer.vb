<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class namechange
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Dlgboxlbl01 = New System.Windows.Forms.Label()
        Me.MenuNameChangeTBox = New System.Windows.Forms.TextBox()
        Me.Dlgboxlbl02 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(164, 66)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(168, 35)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.Cancel_Button.Location = New System.Drawing.Point(88, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 27)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 27)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'Dlgboxlbl01
        '
        Me.Dlgboxlbl01.AutoSize = True
        Me.Dlgboxlbl01.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Dlgboxlbl01.Location = New System.Drawing.Point(12, 9)
        Me.Dlgboxlbl01.Name = "Dlgboxlbl01"
        Me.Dlgboxlbl01.Size = New System.Drawing.Size(114, 15)
        Me.Dlgboxlbl01.TabIndex = 2
        Me.Dlgboxlbl01.Text = "献立名を変更します。"
        '
        'MenuNameChangeTBox
        '
        Me.MenuNameChangeTBox.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.MenuNameChangeTBox.Location = New System.Drawing.Point(65, 35)
        Me.MenuNameChangeTBox.MaxLength = 40
        Me.MenuNameChangeTBox.Name = "MenuNameChangeTBox"
        Me.MenuNameChangeTBox.Size = New System.Drawing.Size(267, 23)
        Me.MenuNameChangeTBox.TabIndex = 0
        '
        'Dlgboxlbl02
        '
        Me.Dlgboxlbl02.AutoSize = True
        Me.Dlgboxlbl02.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.Dlgboxlbl02.Location = New System.Drawing.Point(12, 38)
        Me.Dlgboxlbl02.Name = "Dlgboxlbl02"
        Me.Dlgboxlbl02.Size = New System.Drawing.Size(52, 15)
        Me.Dlgboxlbl02.TabIndex = 2
        Me.Dlgboxlbl02.Text = "献立名: "
        '
        'namechange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 106)
        Me.Controls.Add(Me.Dlgboxlbl02)
        Me.Controls.Add(Me.Dlgboxlbl01)
        Me.Controls.Add(Me.MenuNameChangeTBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "namechange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "献立名変更"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents Dlgboxlbl01 As Label
    Friend WithEvents MenuNameChangeTBox As TextBox
    Friend WithEvents Dlgboxlbl02 As Label
End Class
