' Stand-in for the Jet OLE DB provider, which needs Windows and can't be had here (Mono's
' OleDbConnection.Open always throws). It declares the System.Data.OleDb classes that frmGrid and
' its designer use, with only the members they use; VbNetSample compiles it only where the OS isn't
' Windows, so Windows keeps the real provider. The database is DataSet XML with its schema (see
' VbNetSample/DB/nwind.mdb). Fill runs what Jet runs for the SQL frmGrid sends,
' "Select * from [name]" ("]]" standing for "]"), and fails like Jet for any other SQL or table.
Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        VarBinary = 204
        VarWChar = 202
    End Enum

    Public Class OleDbParameter
        Public ReadOnly ParameterName As String, OleDbType As OleDbType, Size As Integer, SourceColumn As String

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            ParameterName = name : OleDbType = dataType : Me.Size = size : SourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
        End Sub
    End Class

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Private database As DataSet

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>Reads the database that the connection string's Data Source names.</summary>
        Public Sub Open()
            Dim source = Text.RegularExpressions.Regex.Match(ConnectionString, "Data Source\s*=\s*([^;]+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not source.Success Then Throw New InvalidOperationException("The connection string names no Data Source.")
            Dim file = source.Groups(1).Value.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(file) Then Throw New InvalidOperationException("Could not find file '" & file & "'.")
            database = New DataSet()
            database.ReadXml(file, XmlReadMode.ReadSchema)
        End Sub

        ''' <summary>The named table of the open database, as Jet finds it (names are not case-sensitive).</summary>
        Friend Function Table(ByVal name As String) As DataTable
            If database Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            For Each t As DataTable In database.Tables
                If String.Equals(t.TableName, name, StringComparison.OrdinalIgnoreCase) Then Return t
            Next
            Throw New InvalidOperationException("The Microsoft Jet database engine cannot find the input table or query '" & name & "'. Make sure it exists and that its name is spelled correctly.")
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New Collections.Generic.List(Of OleDbParameter)

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits Common.DataAdapter

        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>Runs the select command and puts its rows in the data set's table mapped from "Table".</summary>
        Public Overrides Function Fill(ByVal dataSet As DataSet) As Integer
            Dim query = Text.RegularExpressions.Regex.Match(SelectCommand.CommandText, "^\s*select\s+\*\s+from\s+\[((?:[^\]]|\]\])+)\]\s*;?\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not query.Success Then Throw New InvalidOperationException("Syntax error in query: " & SelectCommand.CommandText)
            Dim result = SelectCommand.Connection.Table(query.Groups(1).Value.Replace("]]", "]")).Copy()
            result.TableName = Common.DataTableMappingCollection.GetTableMappingBySchemaAction(TableMappings, "Table", "Table", MissingMappingAction.Passthrough).DataSetTable
            dataSet.Merge(result)
            Return result.Rows.Count
        End Function
    End Class

End Namespace
