Imports System.Globalization
Imports System.Xml

''' <summary>
''' Exports of the screens' grids to a spreadsheet.
''' </summary>
Public Module Mod_DataGrid

    Private Const Ss As String = "urn:schemas-microsoft-com:office:spreadsheet"

    ''' <summary>
    ''' Writes the grids to one workbook (SpreadsheetML 2003 XML, which spreadsheet programs open):
    ''' one worksheet per grid, named after it without "Dwg_", its column headers and then every
    ''' row's cells as the grid shows them, numbers as numbers. Group_Columns(i, 0) and
    ''' Group_Columns(i, 1) are the first and last grouping columns of grid i (the leading
    ''' description columns the rows are grouped by): a grouping cell is left blank when it and
    ''' every grouping cell before it repeat the row above. Without File_Name a dialog asks for
    ''' the file. Returns False when no file is chosen.
    ''' </summary>
    Public Function Export_DataGridView_Managerial_Physical_Custom(ByVal Grids() As DataGridView, ByVal Group_Columns(,) As Integer,
                                                                   Optional ByVal File_Name As String = "") As Boolean

        If File_Name.Length = 0 Then
            Using Sfd As New SaveFileDialog With {.Filter = "Planilha XML (*.xml)|*.xml", .FileName = "Gerencial.xml"}
                If Sfd.ShowDialog() <> DialogResult.OK Then Return False
                File_Name = Sfd.FileName
            End Using
        End If

        Using Writer As XmlWriter = XmlWriter.Create(File_Name, New XmlWriterSettings With {.Indent = True})
            Writer.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
            Writer.WriteStartElement("Workbook", Ss)
            Writer.WriteAttributeString("xmlns", "ss", Nothing, Ss)
            For g As Integer = 0 To Grids.GetUpperBound(0)
                Writer.WriteStartElement("Worksheet", Ss)
                Writer.WriteAttributeString("ss", "Name", Ss, Grids(g).Name.Replace("Dwg_", ""))
                Writer.WriteStartElement("Table", Ss)
                Write_Row(Writer, Grids(g).Columns.Cast(Of DataGridViewColumn).Select(Function(Column) CObj(Column.HeaderText)))
                For r As Integer = 0 To Grids(g).Rows.Count - 1
                    Dim Cells As New List(Of Object)
                    Dim Repeats As Boolean = r > 0
                    For c As Integer = 0 To Grids(g).Columns.Count - 1
                        Dim Value As Object = Grids(g).Rows(r).Cells(c).FormattedValue
                        If c >= Group_Columns(g, 0) AndAlso c <= Group_Columns(g, 1) Then
                            Repeats = Repeats AndAlso Equals(Value, Grids(g).Rows(r - 1).Cells(c).FormattedValue)
                            If Repeats Then Value = ""
                        End If
                        Cells.Add(Value)
                    Next
                    Write_Row(Writer, Cells)
                Next
                Writer.WriteEndElement()
                Writer.WriteEndElement()
            Next
            Writer.WriteEndElement()
        End Using

        Return True

    End Function

    Private Sub Write_Row(ByVal Writer As XmlWriter, ByVal Values As IEnumerable(Of Object))

        Dim Number As Double
        Writer.WriteStartElement("Row", Ss)
        For Each Value As Object In Values
            Dim Text As String = If(Value Is Nothing, "", Value.ToString)
            Dim Is_Number As Boolean = Double.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, Number)
            Writer.WriteStartElement("Cell", Ss)
            Writer.WriteStartElement("Data", Ss)
            Writer.WriteAttributeString("ss", "Type", Ss, If(Is_Number, "Number", "String"))
            Writer.WriteString(If(Is_Number, Number.ToString(CultureInfo.InvariantCulture), Text))
            Writer.WriteEndElement()
            Writer.WriteEndElement()
        Next
        Writer.WriteEndElement()

    End Sub

End Module
