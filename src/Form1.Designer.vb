<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.置換元 = New System.Windows.Forms.TextBox()
		Me.置換先 = New System.Windows.Forms.TextBox()
		Me.先頭付加 = New System.Windows.Forms.TextBox()
		Me.末尾付加 = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.再帰 = New System.Windows.Forms.CheckBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.フォルダ = New System.Windows.Forms.CheckBox()
		Me.SuspendLayout()
		'
		'置換元
		'
		Me.置換元.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.置換元.Location = New System.Drawing.Point(57, 12)
		Me.置換元.Name = "置換元"
		Me.置換元.Size = New System.Drawing.Size(115, 19)
		Me.置換元.TabIndex = 1
		'
		'置換先
		'
		Me.置換先.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.置換先.Location = New System.Drawing.Point(57, 36)
		Me.置換先.Name = "置換先"
		Me.置換先.Size = New System.Drawing.Size(115, 19)
		Me.置換先.TabIndex = 2
		'
		'先頭付加
		'
		Me.先頭付加.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.先頭付加.Location = New System.Drawing.Point(57, 61)
		Me.先頭付加.Name = "先頭付加"
		Me.先頭付加.Size = New System.Drawing.Size(115, 19)
		Me.先頭付加.TabIndex = 4
		'
		'末尾付加
		'
		Me.末尾付加.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.末尾付加.Location = New System.Drawing.Point(57, 86)
		Me.末尾付加.Name = "末尾付加"
		Me.末尾付加.Size = New System.Drawing.Size(115, 19)
		Me.末尾付加.TabIndex = 6
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Location = New System.Drawing.Point(10, 15)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(41, 12)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "置換元"
		'
		'再帰
		'
		Me.再帰.AutoSize = True
		Me.再帰.BackColor = System.Drawing.Color.Transparent
		Me.再帰.Location = New System.Drawing.Point(12, 138)
		Me.再帰.Name = "再帰"
		Me.再帰.Size = New System.Drawing.Size(104, 16)
		Me.再帰.TabIndex = 8
		Me.再帰.Text = "フォルダ内に適応"
		Me.再帰.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Location = New System.Drawing.Point(10, 39)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(41, 12)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = "置換先"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Location = New System.Drawing.Point(10, 64)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(38, 12)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "先頭に"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Location = New System.Drawing.Point(10, 89)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(38, 12)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "末尾に"
		'
		'フォルダ
		'
		Me.フォルダ.AutoSize = True
		Me.フォルダ.BackColor = System.Drawing.Color.Transparent
		Me.フォルダ.Location = New System.Drawing.Point(12, 116)
		Me.フォルダ.Name = "フォルダ"
		Me.フォルダ.Size = New System.Drawing.Size(92, 16)
		Me.フォルダ.TabIndex = 12
		Me.フォルダ.Text = "フォルダに適応"
		Me.フォルダ.UseVisualStyleBackColor = False
		'
		'Form1
		'
		Me.AllowDrop = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(184, 162)
		Me.Controls.Add(Me.フォルダ)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.再帰)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.末尾付加)
		Me.Controls.Add(Me.先頭付加)
		Me.Controls.Add(Me.置換先)
		Me.Controls.Add(Me.置換元)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(200, 200)
		Me.Name = "Form1"
		Me.Text = "ReN"
		Me.TopMost = True
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents 置換元 As System.Windows.Forms.TextBox
	Friend WithEvents 置換先 As System.Windows.Forms.TextBox
	Friend WithEvents 先頭付加 As System.Windows.Forms.TextBox
	Friend WithEvents 末尾付加 As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents 再帰 As System.Windows.Forms.CheckBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents フォルダ As System.Windows.Forms.CheckBox

End Class
