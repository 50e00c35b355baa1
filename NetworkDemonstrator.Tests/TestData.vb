''' <summary>
''' A small road network the tests write: a polyline shapefile of three links, the first two meeting
''' at a node, and the dBASE table beside it with a text name field and numeric fields.
''' </summary>
Module TestData

    Public Function WriteRoads() As String
        ' Each call writes into its own random temporary folder, so separate tests never share the
        ' files they read.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim shapefile As String = Path.Combine(folder, "roads.shp")
        WriteShapefile(shapefile, {New Double() {0, 0, 5, 5, 10, 0}, New Double() {10, 0, 20, 0}, New Double() {30, 30, 40, 40}})
        WriteTable(Path.Combine(folder, "roads.dbf"), {"NAME", "LEN", "ONEWAY", "BACK", "T12", "T21"}, {"C", "N", "C", "C", "N", "N"},
                   {New String() {"High St", "12.5", "Y", "N", "3", "4"}, New String() {"Mill Lane", "10", "Y", "Y", "2", "2"},
                    New String() {"Far Road", "14.1", "N", "Y", "5", "6"}})
        Return shapefile
    End Function

    ''' <summary>Each line is x, y pairs: one record of one part.</summary>
    Private Sub WriteShapefile(fileName As String, lines As Double()())
        Dim records As New MemoryStream()
        Dim writer As New BinaryWriter(records)
        For i As Integer = 0 To lines.Length - 1
            Dim points As Integer = lines(i).Length \ 2
            WriteBigEndian(writer, i + 1)
            ' Record lengths count 16-bit words. The first record holds 44 bytes of fixed fields,
            ' 4 for its one part index and 48 for its three points: 96 bytes, written as 48.
            WriteBigEndian(writer, (44 + 4 + 16 * points) \ 2)
            writer.Write(3)
            For Each value As Double In {0.0, 0.0, 0.0, 0.0}
                writer.Write(value)
            Next
            writer.Write(1)
            writer.Write(points)
            writer.Write(0)
            For Each value As Double In lines(i)
                writer.Write(value)
            Next
        Next
        Using shape As New BinaryWriter(File.Create(fileName))
            WriteBigEndian(shape, 9994)
            shape.Write(New Byte(19) {})
            ' The file length adds the 100-byte header to the record bytes, each record being 8
            ' header bytes plus its content: 100 + 104 + 88 + 88 = 380 bytes, written as 190
            ' words.
            WriteBigEndian(shape, CInt((100 + records.Length) \ 2))
            shape.Write(1000)
            shape.Write(3)
            For Each value As Double In {0.0, 0.0, 40.0, 40.0, 0.0, 0.0, 0.0, 0.0}
                shape.Write(value)
            Next
            shape.Write(records.ToArray())
        End Using
    End Sub

    Private Sub WriteBigEndian(writer As BinaryWriter, value As Integer)
        ' BitConverter returns the machine's byte order, little-endian on usual hardware, so
        ' reversing it gives the big-endian order that the shapefile's file code, lengths and
        ' record numbers use.
        Dim bytes As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(bytes)
        writer.Write(bytes)
    End Sub

    ''' <summary>Every field is 12 characters wide.</summary>
    Private Sub WriteTable(fileName As String, names As String(), types As String(), rows As String()())
        Using table As New BinaryWriter(File.Create(fileName))
            table.Write(CByte(3))
            table.Write(New Byte() {126, 1, 1})
            table.Write(rows.Length)
            ' For six fields the header is 32 + 6 × 32 + 1 = 225 bytes, the last one being the
            ' 0x0D terminator. Each record is 1 + 6 × 12 = 73 bytes, the first one being the
            ' deletion flag.
            table.Write(CShort(32 + 32 * names.Length + 1))
            table.Write(CShort(1 + 12 * names.Length))
            table.Write(New Byte(19) {})
            For i As Integer = 0 To names.Length - 1
                ' Names are zero-padded to the 11-byte name slot, so a name must fit in 11
                ' characters to keep the descriptor at 32 bytes.
                table.Write(Text.Encoding.ASCII.GetBytes(names(i).PadRight(11, Chr(0))))
                table.Write(CByte(AscW(types(i))))
                table.Write(New Byte(3) {})
                table.Write(CByte(12))
                table.Write(New Byte(14) {})
            Next
            table.Write(CByte(&HD))
            For Each row As String() In rows
                ' A leading space marks the row as not deleted; each value is then space-padded to
                ' the 12-character field width.
                table.Write(CByte(AscW(" "c)))
                For Each value As String In row
                    table.Write(Text.Encoding.ASCII.GetBytes(value.PadRight(12)))
                Next
            Next
            table.Write(CByte(&H1A))
        End Using
    End Sub

End Module
