' Stand-in for SQL Server LocalDB, which can't be had here: the SqlClient classes that Form1 calls,
' handing on to Mono.Data.Sqlite, which works on the file that AttachDbFileName names.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlClient

    Public Class SqlConnection
        Implements IDisposable
        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim settings As New DbConnectionStringBuilder()
            settings.ConnectionString = connectionString
            ' Only the AttachDbFileName value is passed on; every other key that SqlConnection
            ' honours, such as Data Source or Initial Catalog, is ignored here.
            Inner = New SqliteConnection("Data Source=" & CStr(settings("AttachDbFileName")) & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCommand
        Friend ReadOnly Inner As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Inner = command
        End Sub
    End Class

    Public Class SqlDataAdapter
        Friend ReadOnly Inner As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal connection As SqlConnection)
            Inner = New SqliteDataAdapter(selectCommandText, connection.Inner)
        End Sub

        ''' <summary>
        ''' Write-only in this stub, whereas SqlDataAdapter.InsertCommand can also be read;
        ''' UpdateCommand below is the same.
        ''' </summary>
        Public WriteOnly Property InsertCommand As SqlCommand
            Set(ByVal value As SqlCommand)
                Inner.InsertCommand = value.Inner
            End Set
        End Property

        Public WriteOnly Property UpdateCommand As SqlCommand
            Set(ByVal value As SqlCommand)
                Inner.UpdateCommand = value.Inner
            End Set
        End Property

        Public Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType, ByVal srcTable As String) As DataTable()
            Return Inner.FillSchema(dataSet, schemaType, srcTable)
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function
    End Class

    Public Class SqlCommandBuilder
        Private ReadOnly inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As SqlDataAdapter)
            inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

        Public Function GetInsertCommand() As SqlCommand
            Return New SqlCommand(inner.GetInsertCommand())
        End Function

        Public Function GetUpdateCommand() As SqlCommand
            Return New SqlCommand(inner.GetUpdateCommand())
        End Function
    End Class

End Namespace
