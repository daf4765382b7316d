' Stand-in for the outside Oracle data provider (Oracle.DataAccess.Client): the program's Oracle SQL is run
' on MariaDB through MySqlConnector. The connection sets sql_mode='ORACLE' when it opens (NVL, ROWNUM), and
' the commands pass :NAME binds on as MySqlConnector parameters.
Imports System.Data.Common
Imports System.Text
Imports MySqlConnector

Public Class OracleConnection
    Implements IDisposable

    Friend ReadOnly mcnn As MySqlConnection

    Public Sub New(ByVal strConnection As String)
        mcnn = New MySqlConnection(strConnection)
    End Sub

    Public ReadOnly Property State As ConnectionState
        Get
            Return mcnn.State
        End Get
    End Property

    Public Sub Open()
        mcnn.Open()
        Using cmd As New MySqlCommand("SET SESSION sql_mode='ORACLE'", mcnn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Close()
        mcnn.Close()
    End Sub

    Public Function BeginTransaction() As OracleTransaction
        Return New OracleTransaction(mcnn.BeginTransaction())
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mcnn.Dispose()
    End Sub
End Class

Public Class OracleTransaction
    Implements IDisposable

    Friend ReadOnly mtrn As MySqlTransaction

    Friend Sub New(ByVal trn As MySqlTransaction)
        mtrn = trn
    End Sub

    Public Sub Commit()
        mtrn.Commit()
    End Sub

    Public Sub Rollback()
        mtrn.Rollback()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mtrn.Dispose()
    End Sub
End Class

Public Class OracleParameterCollection
    Friend ReadOnly mlst As New List(Of KeyValuePair(Of String, Object))

    Public Sub Add(ByVal strName As String, ByVal objValue As Object)
        mlst.Add(New KeyValuePair(Of String, Object)(strName.TrimStart(":"c), objValue))
    End Sub

    Public Sub Clear()
        mlst.Clear()
    End Sub
End Class

Public Class OracleCommand
    Implements IDisposable

    Public Property CommandText As String
    Public Property Connection As OracleConnection
    Public Property Transaction As OracleTransaction
    ''' <summary>
    ''' BindByName is only held: MakeCommand binds every value by name whatever this is set to,
    ''' whereas ODP.NET binds by position while it is False.
    ''' </summary>
    Public Property BindByName As Boolean
    Public ReadOnly Property Parameters As New OracleParameterCollection

    Public Sub New()
    End Sub

    Public Sub New(ByVal strSQL As String, ByVal cnn As OracleConnection)
        CommandText = strSQL
        Connection = cnn
    End Sub

    ''' <summary>:NAME outside quoted text becomes @NAME; the values go on as parameters.</summary>
    Private Function MakeCommand() As MySqlCommand
        Dim sb As New StringBuilder
        Dim blnQuote As Boolean = False
        Dim i As Integer = 0
        Do While i < CommandText.Length
            Dim c As Char = CommandText(i)
            If c = "'"c Then blnQuote = Not blnQuote
            If c = ":"c AndAlso Not blnQuote AndAlso i + 1 < CommandText.Length AndAlso
               (Char.IsLetter(CommandText(i + 1)) OrElse CommandText(i + 1) = "_"c) Then
                c = "@"c
            End If
            sb.Append(c)
            i += 1
        Loop
        Dim cmd As New MySqlCommand(sb.ToString, Connection.mcnn)
        ' In ODP.NET a command runs in whatever transaction its connection has open, but here the
        ' transaction reaches MySqlConnector only when the caller sets Transaction.
        If Transaction IsNot Nothing Then cmd.Transaction = Transaction.mtrn
        For Each p In Parameters.mlst
            cmd.Parameters.AddWithValue("@" & p.Key, If(p.Value, DBNull.Value))
        Next
        Return cmd
    End Function

    Public Function ExecuteReader() As OracleDataReader
        Return New OracleDataReader(MakeCommand().ExecuteReader())
    End Function

    Public Function ExecuteNonQuery() As Integer
        Using cmd = MakeCommand()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function ExecuteScalar() As Object
        Using cmd = MakeCommand()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Does nothing here, unlike ODP.NET's command, whose Dispose frees the command's resources.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class OracleDataReader
    Implements IDisposable

    ''' <summary>The whole result, read when the reader is made: the connection is free again at once, as Oracle lets a
    ''' second command run while a reader is open.</summary>
    Friend ReadOnly Table As New DataTable
    Private ReadOnly mdr As DataTableReader

    Friend Sub New(ByVal dr As MySqlDataReader)
        Using dr
            For intI As Integer = 0 To dr.FieldCount - 1
                Table.Columns.Add(dr.GetName(intI), dr.GetFieldType(intI))
            Next
            Do While dr.Read()
                Dim objValues(dr.FieldCount - 1) As Object
                dr.GetValues(objValues)
                Table.Rows.Add(objValues)
            Loop
        End Using
        mdr = Table.CreateDataReader()
    End Sub

    Public Function Read() As Boolean
        Return mdr.Read()
    End Function

    Default Public ReadOnly Property Item(ByVal strName As String) As Object
        Get
            Return mdr(strName)
        End Get
    End Property

    Public Sub Close()
        mdr.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mdr.Dispose()
    End Sub
End Class

Public Class OracleDataAdapter
    Private ReadOnly mcmd As OracleCommand

    Public Sub New(ByVal cmd As OracleCommand)
        mcmd = cmd
    End Sub

    ''' <summary>Adds the rows read to the table (columns made from the reader when the table has none).</summary>
    Public Function Fill(ByVal dtb As DataTable) As Integer
        Using dr = mcmd.ExecuteReader()
            ' When the table already has columns, a reader column that is not among them makes the
            ' row assignment below throw, whereas the library adapter by default adds the missing
            ' column.
            If dtb.Columns.Count = 0 Then
                For Each col As DataColumn In dr.Table.Columns
                    dtb.Columns.Add(col.ColumnName, col.DataType)
                Next
            End If
            For Each src As DataRow In dr.Table.Rows
                Dim row = dtb.NewRow()
                For Each col As DataColumn In dr.Table.Columns
                    row(col.ColumnName) = src(col)
                Next
                dtb.Rows.Add(row)
            Next
            Return dr.Table.Rows.Count
        End Using
    End Function
End Class
