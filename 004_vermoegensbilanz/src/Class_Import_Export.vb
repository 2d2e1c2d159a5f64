Imports System.IO
Imports System.Data.OleDb

Public Class Class_Import_Export

    ''' <summary>
    ''' Writes the rows of one select to aOutputXMLDirectory\&lt;name&gt;.XML, and optionally a
    ''' matching .XSD. Any exception is passed on to the caller, so a failed export is not taken
    ''' for a successful one.
    ''' </summary>
    Public Shared Sub ExportTable(ByVal strCon As String, _
            ByVal aSelectStatement As String, _
            ByVal aTableName As String, _
            ByVal aOutputXMLDirectory As String, _
            Optional ByVal aOutputXMLFilename As String = "", _
            Optional ByVal aDatasetName As String = "NewDataSet", _
            Optional ByVal CreateSchemaFiles As Boolean = False, _
            Optional ByVal Append As Boolean = False)

        Using SQLConnection As New OleDbConnection(strCon)

            Try
                SQLConnection.Open()

                Dim SQLDataset As New Data.DataSet(aDatasetName)
                Dim SQLDataAdapter As New OleDbDataAdapter(aSelectStatement, SQLConnection)
                ' FillSchema runs before Fill so the table carries the source column types and
                ' key. These end up in the written .XSD that the import reads back.
                SQLDataAdapter.FillSchema(SQLDataset, SchemaType.Source, aTableName)
                SQLDataAdapter.Fill(SQLDataset, aTableName)

                If Not aOutputXMLDirectory.EndsWith("\") Then aOutputXMLDirectory += "\"
                If Not Directory.Exists(aOutputXMLDirectory) Then Directory.CreateDirectory(aOutputXMLDirectory)

                ' Without a file name the table name is used. Without either, a generated temp
                ' file name is used instead.
                If aOutputXMLFilename = "" Then
                    If aTableName = "" Then aTableName = My.Computer.FileSystem.GetTempFileName
                    aOutputXMLFilename = aTableName
                End If

                Dim OutputFilename As String = aOutputXMLDirectory & aOutputXMLFilename

                If Append Then
                    ' With Append, the existing file is read into the same dataset first, so the
                    ' rewritten file holds the old rows plus the new ones.
                    If File.Exists(OutputFilename & ".XML") Then SQLDataset.ReadXml(OutputFilename & ".XML", XmlReadMode.InferSchema)
                End If

                SQLDataset.WriteXml(OutputFilename & ".XML")

                If CreateSchemaFiles Then
                    SQLDataset.WriteXmlSchema(OutputFilename & ".XSD")
                End If

            Catch ex As Exception
                Throw

            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Imports every *.XML below aXMLSourceDirectory, including subfolders. A file that fails is
    ''' reported and skipped, and the remaining files are still processed.
    ''' </summary>
    Public Shared Sub ImportTablesToSQL(ByVal aXMLSourceDirectory As String, ByVal aSQLConnectionString As String)

        Dim lstSourceFiles As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim strFilters(0) As String
        strFilters(0) = "*.XML"

        lstSourceFiles = My.Computer.FileSystem.GetFiles(aXMLSourceDirectory, FileIO.SearchOption.SearchAllSubDirectories, strFilters)

        For Each SourceXml As String In lstSourceFiles

            Dim SQLDataset As New DataSet

            Try

                ' The schema must be read before the data so the columns keep their types. Its
                ' name comes from the XML name, e.g. C:\x\Kunden.XML becomes C:\x\Kunden.XSD.
                SQLDataset.ReadXmlSchema(Path.ChangeExtension(SourceXml, ".XSD"))
                SQLDataset.ReadXml(SourceXml)
                ImportDatasetToSQL(SQLDataset, aSQLConnectionString)

            Catch ex As Exception
                Class_Fehler.Fehler(ex, SourceXml)
            End Try

        Next

    End Sub

    Private Shared Sub ImportDatasetToSQL(ByRef aDataset As DataSet, _
            ByVal aSQLConnectionString As String)

        Using SQLConnection As New OleDbConnection(aSQLConnectionString)

            Try
                SQLConnection.Open()
            Catch ex As Exception
                Throw
            End Try

            Try
                ' An exception in one table ends this loop, so the remaining tables of the same
                ' dataset are not imported, and it is passed on to the caller.
                For Each TableEntry As DataTable In aDataset.Tables
                    ImportTableToSQL(TableEntry, SQLConnection)
                Next
            Catch ex As Exception
                Throw
            End Try
            SQLConnection.Close()
        End Using

    End Sub

    Private Shared Sub ImportTableToSQL(ByRef aDataTable As DataTable, ByRef aConnection As OleDbConnection)

        ' The DataTable name is used directly as the database table name, so both must match.
        Dim strSQLSelect As String = "Select * From " & aDataTable.TableName()
        Dim SQLCommand As New OleDbCommand(strSQLSelect, aConnection)
        Dim SQLAdapter As New OleDbDataAdapter(SQLCommand)
        SQLAdapter.FillSchema(aDataTable, SchemaType.Source)
        SQLAdapter.Fill(New DataTable(aDataTable.TableName))

        Dim SQLCommandBuilder As New OleDbCommandBuilder(SQLAdapter)
        SQLCommandBuilder.SetAllValues = False

        For Each NewRow As DataRow In aDataTable.Rows
            ' OLE DB binds parameters by position, not by name. The values are therefore taken in
            ' the parameter order of the generated INSERT. A failing insert
            ' throws and ends this table.
            Dim SQLInsertCommand As New OleDbCommand(SQLCommandBuilder.GetInsertCommand().CommandText, aConnection)
            SQLInsertCommand.Parameters.Clear()

            Dim intParameterNumber As Integer = 0
            For Each InsertParameter As OleDbParameter In SQLCommandBuilder.GetInsertCommand().Parameters
                intParameterNumber += 1
                SQLInsertCommand.Parameters.AddWithValue("@p" & intParameterNumber, NewRow(InsertParameter.SourceColumn))
            Next

            Dim returnValue As Integer = SQLInsertCommand.ExecuteNonQuery()

        Next

    End Sub

End Class
