Option Strict Off
Option Explicit On
Partial Class frmShapeNetwork
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.btnClose = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.cbLength = New System.Windows.Forms.ComboBox
		Me.cbAllow12 = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.cbAllow21 = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cbTravel12 = New System.Windows.Forms.ComboBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.cbTravel21 = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.btnImportNow = New System.Windows.Forms.Button
		Me.cbName = New System.Windows.Forms.ComboBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'btnClose
		'
		Me.btnClose.Location = New System.Drawing.Point(344, 232)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.TabIndex = 0
		Me.btnClose.Text = "&Close"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(16, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Link length field:"
		'
		'cbLength
		'
		Me.cbLength.Location = New System.Drawing.Point(144, 8)
		Me.cbLength.Name = "cbLength"
		Me.cbLength.Size = New System.Drawing.Size(232, 21)
		Me.cbLength.TabIndex = 2
		Me.cbLength.Text = "ComboBox1"
		'
		'cbAllow12
		'
		Me.cbAllow12.Location = New System.Drawing.Point(144, 40)
		Me.cbAllow12.Name = "cbAllow12"
		Me.cbAllow12.Size = New System.Drawing.Size(232, 21)
		Me.cbAllow12.TabIndex = 4
		Me.cbAllow12.Text = "ComboBox1"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(16, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(112, 23)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Allow travel 1-2 field:"
		'
		'cbAllow21
		'
		Me.cbAllow21.Location = New System.Drawing.Point(144, 72)
		Me.cbAllow21.Name = "cbAllow21"
		Me.cbAllow21.Size = New System.Drawing.Size(232, 21)
		Me.cbAllow21.TabIndex = 6
		Me.cbAllow21.Text = "ComboBox1"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(16, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(112, 23)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Allow travel 2-1 field:"
		'
		'cbTravel12
		'
		Me.cbTravel12.Location = New System.Drawing.Point(144, 104)
		Me.cbTravel12.Name = "cbTravel12"
		Me.cbTravel12.Size = New System.Drawing.Size(232, 21)
		Me.cbTravel12.TabIndex = 8
		Me.cbTravel12.Text = "ComboBox1"
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(16, 104)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(112, 23)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "Travel time 1-2 field:"
		'
		'cbTravel21
		'
		Me.cbTravel21.Location = New System.Drawing.Point(144, 136)
		Me.cbTravel21.Name = "cbTravel21"
		Me.cbTravel21.Size = New System.Drawing.Size(232, 21)
		Me.cbTravel21.TabIndex = 10
		Me.cbTravel21.Text = "ComboBox1"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(16, 136)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(112, 23)
		Me.Label5.TabIndex = 9
		Me.Label5.Text = "Travel time 2-1 field:"
		'
		'btnImportNow
		'
		Me.btnImportNow.Location = New System.Drawing.Point(16, 232)
		Me.btnImportNow.Name = "btnImportNow"
		Me.btnImportNow.Size = New System.Drawing.Size(96, 24)
		Me.btnImportNow.TabIndex = 11
		Me.btnImportNow.Text = "&Import now"
		'
		'cbName
		'
		Me.cbName.Location = New System.Drawing.Point(144, 168)
		Me.cbName.Name = "cbName"
		Me.cbName.Size = New System.Drawing.Size(232, 21)
		Me.cbName.TabIndex = 13
		Me.cbName.Text = "cbName"
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(16, 168)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(112, 23)
		Me.Label6.TabIndex = 12
		Me.Label6.Text = "Link name field:"
		'
		'frmShapeNetwork
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(426, 264)
		Me.Controls.Add(Me.cbName)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.btnImportNow)
		Me.Controls.Add(Me.cbTravel21)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cbTravel12)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.cbAllow21)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.cbAllow12)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.cbLength)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.btnClose)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmShapeNetwork"
		Me.Text = "Import network from shapefile"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cbLength As System.Windows.Forms.ComboBox
	Friend WithEvents cbAllow12 As System.Windows.Forms.ComboBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents cbAllow21 As System.Windows.Forms.ComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents cbTravel12 As System.Windows.Forms.ComboBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cbTravel21 As System.Windows.Forms.ComboBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents btnImportNow As System.Windows.Forms.Button
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents cbName As System.Windows.Forms.ComboBox
#End Region
End Class
