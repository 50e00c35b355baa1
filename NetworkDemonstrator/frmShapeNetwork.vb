' Lets the user pick a shapefile, loads its attribute table, and fills six combo boxes with the
' table's field names so each network role can be mapped to a field; the import button then passes
' the shapefile path and the chosen fields to the vector source.
Option Explicit On 
Imports DecView4Support
Public Class frmShapeNetwork
    Inherits System.Windows.Forms.Form

    Dim attrTable As New DBFTableClass
    Dim geomSrc As New VectorSourceClass

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the open table's fields in order; setting index 0 throws if the table has no fields.
    ''' </summary>
    Private Sub popCombo(ByRef cb As ComboBox)
        cb.Items.Clear()
        Dim i As Int16
        For i = 0 To attrTable.fieldCount - 1
            cb.Items.Add(attrTable.FieldNames(i))
        Next
        cb.SelectedIndex = 0
    End Sub

    Private Sub frmShapeNetwork_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub ImportShapeNetwork()
        OpenFileDialog1.DefaultExt = "shp"
        OpenFileDialog1.Filter = "ESRI Shapefiles|*.shp"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        If Not (OpenFileDialog1.FileName = "") Then
            Dim fname As String = OpenFileDialog1.FileName
            ' Drops the last three characters, so "roads.shp" becomes "roads.dbf".
            fname = fname.Substring(0, fname.Length - 3) & "dbf" 'swap to dbf extension
            attrTable.openDBF(fname)
            popCombo(cbAllow12)
            popCombo(cbAllow21)
            popCombo(cbLength)
            popCombo(cbTravel12)
            popCombo(cbTravel21)
            popCombo(cbName)
            ' Shown modally only after the combos are filled, so the import button sees populated
            ' choices.
            Me.ShowDialog()
        End If
    End Sub

    Private Sub btnImportNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportNow.Click
        ' Reuses the path still held by the dialog from ImportShapeNetwork.
        geomSrc.ImportShapefileNetwork(OpenFileDialog1.FileName, cbName.Text, cbAllow12.Text, cbAllow21.Text, cbTravel12.Text, cbTravel21.Text, cbLength.Text)
    End Sub
End Class
