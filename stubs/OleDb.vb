' Stand-in for the System.Data.OleDb classes that the program calls, compiled only off Windows.
' The Jet engine behind the .mdb files does not exist there, so these classes hand the work on to
' SQLite through Mono.Data.Sqlite, and the .mdb files are SQLite files. Only the members that the
' program calls are here. A Data Source is opened as Jet does: a missing file fails, and the file
' name matches case-insensitively. Access's Switch() is provided as an SQL function.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly inner As New SqliteConnection()
        Private ReadOnly percorso As String = ""

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(AccessSwitch))
        End Sub

        Public Sub New(ByVal connectionString As String)
            For Each parte As String In connectionString.Split(";"c)
                If parte.Trim().StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then
                    percorso = parte.Substring(parte.IndexOf("="c) + 1).Trim()
                End If
            Next
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return inner.State
            End Get
        End Property

        Public Sub Open()
            inner.ConnectionString = "Data Source=" & FileInFolder(percorso) & ";FailIfMissing=True"
            inner.Open()
        End Sub

        Public Sub Close()
            inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub

        ' Windows file names ignore case: the file in the folder whose name matches is used.
        Private Shared Function FileInFolder(ByVal path As String) As String
            Dim cartella As String = IO.Path.GetDirectoryName(path)
            If IO.File.Exists(path) OrElse Not IO.Directory.Exists(cartella) Then Return path
            For Each nome As String In IO.Directory.GetFiles(cartella)
                If String.Equals(IO.Path.GetFileName(nome), IO.Path.GetFileName(path), StringComparison.OrdinalIgnoreCase) Then Return nome
            Next
            Return path
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Friend ReadOnly inner As New SqliteCommand()
        Private conn As OleDbConnection

        Public Sub New()
            Parameters = New OleDbParameterCollection(inner)
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.New()
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public ReadOnly Property Parameters As OleDbParameterCollection

        Public Property CommandText As String
            Get
                Return inner.CommandText
            End Get
            Set(ByVal value As String)
                inner.CommandText = value
            End Set
        End Property

        Public Property Connection As OleDbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As OleDbConnection)
                conn = value
                inner.Connection = value.inner
            End Set
        End Property

        ' The rows are read at once and the SQLite statement is closed, so no open reader holds a
        ' lock on the file while another connection writes to it.
        Public Function ExecuteReader() As OleDbDataReader
            Using lettore As SqliteDataReader = inner.ExecuteReader()
                Return New OleDbDataReader(lettore)
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return inner.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly comando As SqliteCommand

        Friend Sub New(ByVal cmd As SqliteCommand)
            comando = cmd
        End Sub

        ' OLE DB binds by position and ignores the name, so the parameter goes in unnamed.
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqliteParameter
            Dim parametro As New SqliteParameter()
            parametro.Value = value
            comando.Parameters.Add(parametro)
            Return parametro
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly nomi As New List(Of String)
        Private ReadOnly righe As New List(Of Object())
        Private pos As Integer = -1

        Friend Sub New(ByVal lettore As SqliteDataReader)
            For i As Integer = 0 To lettore.FieldCount - 1
                nomi.Add(lettore.GetName(i))
            Next
            While lettore.Read()
                Dim riga(lettore.FieldCount - 1) As Object
                lettore.GetValues(riga)
                righe.Add(riga)
            End While
        End Sub

        Public ReadOnly Property FieldCount As Integer
            Get
                Return nomi.Count
            End Get
        End Property

        Public ReadOnly Property HasRows As Boolean
            Get
                Return righe.Count > 0
            End Get
        End Property

        Public Function Read() As Boolean
            pos += 1
            Return pos < righe.Count
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            If pos < 0 OrElse pos >= righe.Count Then Throw New InvalidOperationException("Nessun dato nella riga corrente.")
            Return righe(pos)(i)
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return DirectCast(GetValue(i), String)
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(nomi.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Friend ReadOnly inner As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
            inner = New SqliteDataAdapter(SelectCommand.inner)
        End Sub

        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return ConnessioneAperta(Function() inner.Fill(dataSet, srcTable))
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return ConnessioneAperta(Function() inner.Update(dataSet, srcTable))
        End Function

        ' The adapter opens its own connection for the work, and closes it afterwards.
        Private Function ConnessioneAperta(ByVal lavoro As Func(Of Integer)) As Integer
            SelectCommand.Connection.Open()
            Try
                Return lavoro()
            Finally
                SelectCommand.Connection.Close()
            End Try
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            inner = New SqliteCommandBuilder(adapter.inner)
        End Sub
    End Class

    ' Access's Switch(condition1, value1, condition2, value2, ...): the value of the first true
    ' condition, or Null when none is true.
    <SqliteFunction(Name:="Switch", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class AccessSwitch
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            For i As Integer = 0 To args.Length - 2 Step 2
                If Not IsDBNull(args(i)) AndAlso Convert.ToBoolean(args(i)) Then Return args(i + 1)
            Next
            Return DBNull.Value
        End Function
    End Class

End Namespace
