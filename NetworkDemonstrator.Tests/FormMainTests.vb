Imports AxRenvoTia
Imports DecView4
Imports RenvoTia

''' <summary>
''' FormMain shown as the program shows it, its menus clicked; the result read from the map control
''' stand-in's layers, view and picture, or from standard output.
''' </summary>
Public Class FormMainTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts from a freshly shown form
    ''' and an empty output buffer.
    ''' </summary>
    Private ReadOnly form As New FormMain
    Private ReadOnly output As New StringWriter
    Private ReadOnly standardOutput As TextWriter = Console.Out

    Public Sub New()
        form.Show()
        ' Because the console is redirected after Show, anything the form writes while loading
        ' goes to the real console; only what the menu actions print reaches output.
        Console.SetOut(output)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(standardOutput)
        form.Dispose()
    End Sub

    Private ReadOnly Property Map As DecView4Control
        Get
            ' This assumes the map control is the first child of the form's first control; if the
            ' form's layout changes, this cast fails.
            Return CType(form.Controls(0).Controls(0), DecView4Control)
        End Get
    End Property

    ''' <summary>
    ''' Texts are compared with their ampersand mnemonics as the menus define them. Every item
    ''' matching both texts is clicked, and no match leaves the form untouched without failing the
    ''' test.
    ''' </summary>
    Private Sub Click(menu As String, item As String)
        For Each top As MenuItem In form.Menu.MenuItems
            For Each entry As MenuItem In top.MenuItems
                If top.Text = menu AndAlso entry.Text = item Then entry.PerformClick()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Once the next modal form opens, does to it what a user would: answer = the file dialog's
    ''' answer (a file name, or Nothing to cancel), then handle the form that opens after it, if any.
    ''' </summary>
    Private Sub WhenShown(answer As String, Optional thenForm As Action(Of Form) = Nothing)
        ' The timer must start before the menu click, because the click blocks inside the modal
        ' form's message loop. That loop keeps dispatching this timer's ticks every 100 ms on the
        ' same thread.
        Dim timer As New Timer With {.Interval = 100}
        Dim answered As Boolean = False
        AddHandler timer.Tick,
            Sub()
                ' The last open modal form is the one most recently shown; until one exists, each
                ' tick just returns and waits.
                Dim shown As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(open) open.Modal)
                If shown Is Nothing Then Return
                ' The first modal form found is answered once as the file dialog; later ticks only
                ' look for the frmShapeNetwork form that may follow it.
                If Not answered Then
                    answered = True
                    Dim buttons = shown.Controls.OfType(Of Button)()
                    If answer Is Nothing Then
                        buttons.First(Function(b) b.Text = "Cancel").PerformClick()
                    Else
                        ' The file name goes into the first editable combo box, as a user would
                        ' type it, before Open accepts it.
                        shown.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = answer
                        buttons.First(Function(b) b.Text = "Open").PerformClick()
                    End If
                    ' Disposing the timer stops its ticks; with a follow-up handler, it stays
                    ' alive to catch the next form.
                    If thenForm Is Nothing Then timer.Dispose()
                ElseIf TypeOf shown Is frmShapeNetwork Then
                    timer.Dispose()
                    thenForm(shown)
                End If
            End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub StartAddsBothLayersAndDrawsThem()
        Dim layers = Map.LayerItems
        Assert.Equal(2, layers.Count)
        Assert.Equal("Postal Code Zones", layers(0).LayerName)
        Assert.Equal("c:\bratevo\sampledata\usa11001______pd.shp", layers(0).Shapefile)
        Assert.Equal("c:\bratevo\sampledata\usa11001______pd.dbf", layers(0).AttributeTable.TableQuery)
        Assert.Equal("Road network", layers(1).LayerName)
        Assert.Equal("c:\bratevo\sampledata\usa11001______nw.shp", layers(1).Shapefile)
        Assert.Equal("c:\bratevo\sampledata\usa11001______nw.dbf", layers(1).AttributeTable.TableQuery)
        Assert.Equal(Map.ClientSize, Map.Picture.Size)
    End Sub

    <Fact>
    Public Sub ZoomInHalvesTheViewAndRedraws()
        Dim before As DVRectangle = Map.View
        Dim picture = Map.Picture
        Click("&View", "&Zoom in")
        ' Both spans are halved while x1 + x2, twice the centre x, stays equal, which shows the
        ' zoom keeps the view centred. NotSame shows that a new picture replaced the old one.
        Assert.Equal((before.x2 - before.x1) / 2, Map.View.x2 - Map.View.x1)
        Assert.Equal((before.y2 - before.y1) / 2, Map.View.y2 - Map.View.y1)
        Assert.Equal(before.x1 + before.x2, Map.View.x1 + Map.View.x2)
        Assert.NotSame(picture, Map.Picture)
    End Sub

    <Fact>
    Public Sub ZoomOutDoublesTheViewAndRedraws()
        Dim before As DVRectangle = Map.View
        Dim picture = Map.Picture
        Click("&View", "Zoom out")
        Assert.Equal((before.x2 - before.x1) * 2, Map.View.x2 - Map.View.x1)
        Assert.Equal(before.y1 + before.y2, Map.View.y1 + Map.View.y2)
        Assert.NotSame(picture, Map.Picture)
    End Sub

    <Fact>
    Public Sub ZoomAllReturnsToTheFullExtent()
        Click("&View", "&Zoom in")
        Dim picture = Map.Picture
        Click("&View", "Zoom all")
        Assert.Equal(Map.FullExtent(), Map.View)
        Assert.NotSame(picture, Map.Picture)
    End Sub

    <Fact>
    Public Sub RedrawRendersANewPicture()
        Dim picture = Map.Picture
        Click("&View", "&Redraw")
        Assert.NotSame(picture, Map.Picture)
    End Sub

    <Fact>
    Public Sub PanThenDragMovesTheView()
        Dim before As DVRectangle = Map.View
        Click("&View", "Pan")
        ' OnMouseDown and OnMouseUp are protected, so reflection calls them directly instead of
        ' sending real mouse messages.
        Dim press = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim release = GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        press.Invoke(Map, {New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0)})
        release.Invoke(Map, {New MouseEventArgs(MouseButtons.Left, 1, 150, 80, 0)})
        ' The drag runs from (100, 100) to (150, 80): +50 pixels across and -20 down. x1 and y1
        ' are each expected to shift by minus those pixels times the map units per pixel, checked
        ' to 6 decimal places.
        Dim perPixel As Double = (before.x2 - before.x1) / Map.ClientSize.Width
        Assert.Equal(before.x1 - 50 * perPixel, Map.View.x1, 6)
        Assert.Equal(before.y1 - 20 * (before.y2 - before.y1) / Map.ClientSize.Height, Map.View.y1, 6)
    End Sub

    <Fact>
    Public Sub ALargerWindowRedrawsAtItsSize()
        form.Size = New Drawing.Size(form.Width + 100, form.Height + 50)
        Assert.Equal(Map.ClientSize, Map.Picture.Size)
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Click("&File", "Exit")
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ImportFillsTheFieldListsAndImportsTheChosenFields()
        Dim roads As String = TestData.WriteRoads()
        Dim lists As New List(Of String)
        WhenShown(roads,
            Sub(dialog)
                Dim box = Function(name As String) CType(dialog.Controls(name), ComboBox)
                ' Each entry records a box's items joined by commas plus its preselected text, so
                ' six equal entries mean every box lists all the table fields and starts on NAME.
                For Each name As String In {"cbName", "cbLength", "cbAllow12", "cbAllow21", "cbTravel12", "cbTravel21"}
                    lists.Add(String.Join(",", box(name).Items.Cast(Of String)()) & ":" & box(name).Text)
                Next
                ' Indices 1 to 5 pick LEN, ONEWAY, BACK, T12 and T21, which the printed rows then
                ' show in that column order after the two node numbers.
                box("cbLength").SelectedIndex = 1
                box("cbAllow12").SelectedIndex = 2
                box("cbAllow21").SelectedIndex = 3
                box("cbTravel12").SelectedIndex = 4
                box("cbTravel21").SelectedIndex = 5
                CType(dialog.Controls("btnImportNow"), Button).PerformClick()
                CType(dialog.Controls("btnClose"), Button).PerformClick()
            End Sub)
        Click("&File", "&Import from shapefile")
        Assert.Equal(Enumerable.Repeat("NAME,LEN,ONEWAY,BACK,T12,T21:NAME", 6), lists)
        ' Three links meet at five nodes because High St and Mill Lane share the point (10, 0),
        ' while Far Road stands apart with nodes 4 and 5.
        Assert.Equal(roads & ": 3 links, 5 nodes" & vbLf &
                     "High St" & vbTab & "1" & vbTab & "2" & vbTab & "12.5" & vbTab & "Y" & vbTab & "N" & vbTab & "3" & vbTab & "4" & vbLf &
                     "Mill Lane" & vbTab & "2" & vbTab & "3" & vbTab & "10" & vbTab & "Y" & vbTab & "Y" & vbTab & "2" & vbTab & "2" & vbLf &
                     "Far Road" & vbTab & "4" & vbTab & "5" & vbTab & "14.1" & vbTab & "N" & vbTab & "Y" & vbTab & "5" & vbTab & "6" & vbLf,
                     output.ToString())
    End Sub

    <Fact>
    Public Sub OpenShapefileOpensTheNetwork()
        Dim roads As String = TestData.WriteRoads()
        WhenShown(roads)
        Click("&File", "Open shapefile")
        Assert.Equal(roads & ": 3 links, 5 nodes" & vbLf, output.ToString())
    End Sub

    <Fact>
    Public Sub CancelledFileDialogsDoNothing()
        ' Each menu item gets its own WhenShown, because a handler without a follow-up disposes
        ' its timer after answering.
        WhenShown(Nothing)
        Click("&File", "&Import from shapefile")
        WhenShown(Nothing)
        Click("&File", "Open shapefile")
        Assert.Equal("", output.ToString())
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub

End Class
