<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class program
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
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(program))
		Me.ListView1 = New System.Windows.Forms.ListView()
		Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.Button1 = New System.Windows.Forms.Button()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
		Me.SuspendLayout()
		'
		'ListView1
		'
		Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
		Me.ListView1.FullRowSelect = True
		Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListView1.Location = New System.Drawing.Point(12, 12)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(492, 201)
		Me.ListView1.TabIndex = 1
		Me.ListView1.UseCompatibleStateImageBehavior = False
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Čas (od)"
		Me.ColumnHeader1.Width = 53
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "Pořad"
		Me.ColumnHeader2.Width = 214
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "Moderuje"
		Me.ColumnHeader3.Width = 203
		'
		'Button1
		'
		Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
		Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Button1.Location = New System.Drawing.Point(209, 339)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(94, 23)
		Me.Button1.TabIndex = 3
		Me.Button1.Text = "Zavřít"
		Me.ToolTip1.SetToolTip(Me.Button1, "Zavře toto okno")
		Me.Button1.UseVisualStyleBackColor = True
		'
		'WebBrowser1
		'
		Me.WebBrowser1.AllowWebBrowserDrop = False
		Me.WebBrowser1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
		Me.WebBrowser1.Location = New System.Drawing.Point(12, 219)
		Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
		Me.WebBrowser1.Name = "WebBrowser1"
		Me.WebBrowser1.Size = New System.Drawing.Size(492, 114)
		Me.WebBrowser1.TabIndex = 2
		Me.WebBrowser1.WebBrowserShortcutsEnabled = False
		'
		'program
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(514, 368)
		Me.Controls.Add(Me.WebBrowser1)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.ListView1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "program"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Kiss rádio player | Program vysílání - dnešní den"
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents Button1 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents WebBrowser1 As WebBrowser
End Class
