' Main window of a map viewer that hosts an ActiveX map control filling the form. On load it adds
' two shapefile layers, writes each back by index and redraws. Menu items pass zoom, pan and
' redraw straight to the control's drawing object. Every redraw, whether from the menu, from
' loading or from the control's own event, goes through doRedraw. The import and open menus hand
' work to a separate form and to a vector source object.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.ComponentModel
Imports System
Imports AxRenvoTia
Imports RenvoTia
Imports DecView4Support

Public Class FormMain

    ''' <summary>
    ''' Runs the form on a single-threaded apartment thread, which ActiveX controls and the file
    ''' dialog need.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New FormMain)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill docking makes the map area follow the form as it is resized.
        AxDecView41.Dock = DockStyle.Fill
        populateMapView()
    End Sub

    Private Sub populateMapView()
        Dim CurrentLayer As LayerObject
        ' AddLayer returns the new layer's object; its settings only take effect once UpdateLayer
        ' writes it back at index 0. That index assumes this is the first layer added.
        CurrentLayer = AxDecView41.Layers.AddLayer
        CurrentLayer.LayerName = "Postal Code Zones"
        CurrentLayer.Shapefile = "c:\bratevo\sampledata\usa11001______pd.shp"
        CurrentLayer.AttributeTable.TableQuery = "c:\bratevo\sampledata\usa11001______pd.dbf"
        AxDecView41.Layers.UpdateLayer(0, CurrentLayer)

        CurrentLayer = AxDecView41.Layers.AddLayer
        CurrentLayer.LayerName = "Road network"
        CurrentLayer.Shapefile = "c:\bratevo\sampledata\usa11001______nw.shp"
        CurrentLayer.AttributeTable.TableQuery = "c:\bratevo\sampledata\usa11001______nw.dbf"
        ' Index 1 matches this second layer because it is added directly after the first.
        AxDecView41.Layers.UpdateLayer(1, CurrentLayer)
        doRedraw()
    End Sub

    Private Sub doRedraw()
        ' Resizing the control before Redraw makes the drawing use the control's current size.
        AxDecView41.ResizeOCX()
        AxDecView41.Drawing.Redraw()
    End Sub

    Private Sub mnuRedraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRedraw.Click
        doRedraw()
    End Sub

    Private Sub mnuZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomIn.Click
        AxDecView41.Drawing.ZoomIn()
    End Sub

    Private Sub mnuZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOut.Click
        AxDecView41.Drawing.ZoomOut()
    End Sub

    Private Sub mnuZoomAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomAll.Click
        AxDecView41.Drawing.ZoomAll()
    End Sub

    Private Sub mnuPan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPan.Click
        AxDecView41.Drawing.Pan()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Redraws the control asks for go through the same resize-then-redraw path as the menu.
    ''' </summary>
    Private Sub AxDecView41_OnShouldRedraw(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxDecView41.OnShouldRedraw
        doRedraw()
    End Sub

    Private Sub mnuImpShape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpShape.Click
        ' The form is never shown here; it is created only to run the import and is disposed
        ' straight after.
        Dim CurrentForm As New frmShapeNetwork
        Call CurrentForm.ImportShapeNetwork()
        CurrentForm.Dispose()
    End Sub

    Private Sub mnuOpenShape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenShape.Click
        Dim geomSrc As New DecView4Support.VectorSourceClass
        OpenFileDialog1.DefaultExt = "shp"
        OpenFileDialog1.Filter = "ESRI shapefiles (*.shp)|*.shp"
        ' Clearing the name first means an empty name after the dialog marks a cancel, so the
        ' previous selection is not opened again.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            geomSrc.OpenShapefileNetwork(OpenFileDialog1.FileName)
        End If
    End Sub

End Class
