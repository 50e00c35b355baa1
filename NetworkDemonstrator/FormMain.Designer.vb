Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMain))
        Me.AxDecView41 = New AxRenvoTia.AxDecView4
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuImpShape = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuRedraw = New System.Windows.Forms.MenuItem
        Me.mnuZoomIn = New System.Windows.Forms.MenuItem
        Me.mnuZoomOut = New System.Windows.Forms.MenuItem
        Me.mnuZoomAll = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuPan = New System.Windows.Forms.MenuItem
        Me.mnuOpenShape = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.AxDecView41, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxDecView41
        '
        Me.AxDecView41.Location = New System.Drawing.Point(16, 16)
        Me.AxDecView41.Name = "AxDecView41"
        Me.AxDecView41.OcxState = CType(resources.GetObject("AxDecView41.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDecView41.Size = New System.Drawing.Size(352, 240)
        Me.AxDecView41.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImpShape, Me.MenuItem4, Me.mnuOpenShape, Me.MenuItem3, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuImpShape
        '
        Me.mnuImpShape.Index = 0
        Me.mnuImpShape.Text = "&Import from shapefile"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRedraw, Me.mnuZoomIn, Me.mnuZoomOut, Me.mnuZoomAll, Me.MenuItem6, Me.mnuPan})
        Me.MenuItem2.Text = "&View"
        '
        'mnuRedraw
        '
        Me.mnuRedraw.Index = 0
        Me.mnuRedraw.Text = "&Redraw"
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Index = 1
        Me.mnuZoomIn.Text = "&Zoom in"
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Index = 2
        Me.mnuZoomOut.Text = "Zoom out"
        '
        'mnuZoomAll
        '
        Me.mnuZoomAll.Index = 3
        Me.mnuZoomAll.Text = "Zoom all"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'mnuPan
        '
        Me.mnuPan.Index = 5
        Me.mnuPan.Text = "Pan"
        '
        'mnuOpenShape
        '
        Me.mnuOpenShape.Index = 2
        Me.mnuOpenShape.Text = "Open shapefile"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'FormMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 414)
        Me.Controls.Add(Me.AxDecView41)
        Me.Menu = Me.MainMenu1
        Me.Name = "FormMain"
        Me.Text = "Network Demonstrator Application"
        CType(Me.AxDecView41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPan As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenShape As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuZoomAll As System.Windows.Forms.MenuItem
    Friend WithEvents AxDecView41 As AxRenvoTia.AxDecView4
    Friend WithEvents mnuRedraw As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuImpShape As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoomIn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoomOut As System.Windows.Forms.MenuItem
End Class
