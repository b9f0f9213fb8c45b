' Stand-in for System.Data.OleDb (Jet OLE DB), which Mono does not implement. English and baidu open
' access\myword.mdb; here that file is an SQLite database (Mono.Data.Sqlite), built on first open from
' the plain-text tables beside it (<table>.txt, UTF-8: first line the "|"-separated column names, then
' a row a line; a field that holds "|" is written in double quotes, e.g. 长|"|zhang|chang"|"|z|c").
' Only the members the callers use. The given SQL runs as it is; len() is registered for it.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private _Sqlite As SqliteConnection
        Private _FileName As String

        Public Sub New(ByVal ConnectionString As String)
            ' "provider=...;data source=<path>": only the path counts. Backslashes of the caller's
            ' path become the system's separator, since SQLite opens the file itself.
            For Each Part As String In Split(ConnectionString, ";")
                Dim Pos As Integer = InStr(Part, "=")
                If Pos > 0 AndAlso LCase(Trim(Left(Part, Pos - 1))) = "data source" Then
                    _FileName = Trim(Mid(Part, Pos + 1)).Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
        End Sub

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                Return _Sqlite
            End Get
        End Property

        Public Sub Open()
            SqliteFunction.RegisterFunction(GetType(LenFunction))
            If Not IsSqlite(_FileName) Then Build(_FileName)
            _Sqlite = New SqliteConnection("Data Source=" & _FileName)
            _Sqlite.Open()
        End Sub

        Public Sub Close()
            If _Sqlite IsNot Nothing Then _Sqlite.Close()
        End Sub

        Private Shared Function IsSqlite(ByVal FileName As String) As Boolean
            If Not IO.File.Exists(FileName) Then Return False
            Dim Head(15) As Byte
            Using Fs As IO.FileStream = IO.File.OpenRead(FileName)
                If Fs.Read(Head, 0, 16) < 16 Then Return False
            End Using
            Return Text.Encoding.ASCII.GetString(Head) = "SQLite format 3" & ChrW(0)
        End Function

        ''' <summary>
        ''' Writes the database anew from every .txt table in its folder. A field of digits is
        ''' stored as a number, which the SQL compares with (id=1).
        ''' </summary>
        Private Shared Sub Build(ByVal FileName As String)
            If IO.File.Exists(FileName) Then IO.File.Delete(FileName)
            Using Db As New SqliteConnection("Data Source=" & FileName)
                Db.Open()
                Using Tr As SqliteTransaction = Db.BeginTransaction()
                    For Each TxtFile As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(FileName), "*.txt")
                        Dim Lines() As String = IO.File.ReadAllLines(TxtFile, Text.Encoding.UTF8)
                        If Lines.Length = 0 Then Continue For
                        Dim Cols() As String = Split(Lines(0), "|")
                        Dim Names As String = """" & Join(Cols, """,""") & """"
                        Dim Marks As String = "?" & New String(","c, Cols.Length - 1).Replace(",", ",?")
                        Dim Table As String = IO.Path.GetFileNameWithoutExtension(TxtFile)
                        Using Cmd As New SqliteCommand("create table """ & Table & """ (" & Names & ")", Db, Tr)
                            Cmd.ExecuteNonQuery()
                        End Using
                        For i As Integer = 1 To Lines.Length - 1
                            If Lines(i) = "" Then Continue For
                            Dim Fields As List(Of String) = SplitRow(Lines(i))
                            Using Cmd As New SqliteCommand("insert into """ & Table & """ values (" & Marks & ")", Db, Tr)
                                For Each Field As String In Fields
                                    If Field <> "" AndAlso Field.Length < 18 AndAlso Not Field Like "*[!0-9]*" Then
                                        Cmd.Parameters.Add(New SqliteParameter With {.Value = CLng(Field)})
                                    Else
                                        Cmd.Parameters.Add(New SqliteParameter With {.Value = Field})
                                    End If
                                Next
                                Cmd.ExecuteNonQuery()
                            End Using
                        Next
                    Next
                    Tr.Commit()
                End Using
            End Using
        End Sub

        ' The "|" parts of a row; a part in double quotes keeps its bars.
        Private Shared Function SplitRow(ByVal Line As String) As List(Of String)
            Dim Fields As New List(Of String)
            Dim Pos As Integer = 0
            Do
                Dim Ends As Integer
                If Pos < Line.Length AndAlso Line(Pos) = """"c Then
                    Ends = Line.IndexOf(""""c, Pos + 1)
                    Fields.Add(Line.Substring(Pos + 1, Ends - Pos - 1))
                    Ends += 1
                Else
                    Ends = Line.IndexOf("|"c, Pos)
                    If Ends < 0 Then Ends = Line.Length
                    Fields.Add(Line.Substring(Pos, Ends - Pos))
                End If
                Pos = Ends + 1
            Loop While Pos <= Line.Length
            Return Fields
        End Function
    End Class

    Public Class OleDbCommand
        Private _Sql As String
        Private _Conn As OleDbConnection
        Private _Parameters As New OleDbParameterCollection

        Public Sub New(ByVal Sql As String, ByVal Conn As OleDbConnection)
            _Sql = Sql
            _Conn = Conn
        End Sub

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return _Parameters
            End Get
        End Property

        ''' <summary>
        ''' Reads every row at once under the connection's lock (baidu's workers share one
        ''' connection), so no SQLite statement stays open.
        ''' </summary>
        Public Function ExecuteReader() As OleDbDataReader
            Dim Rows As New List(Of Object())
            SyncLock _Conn
                Using Cmd As SqliteCommand = Prepare()
                    Using Dr As SqliteDataReader = Cmd.ExecuteReader()
                        While Dr.Read()
                            Dim Row(Dr.FieldCount - 1) As Object
                            Dr.GetValues(Row)
                            Rows.Add(Row)
                        End While
                    End Using
                End Using
            End SyncLock
            Return New OleDbDataReader(Rows)
        End Function

        Public Function ExecuteNonQuery() As Integer
            SyncLock _Conn
                Using Cmd As SqliteCommand = Prepare()
                    Return Cmd.ExecuteNonQuery()
                End Using
            End SyncLock
        End Function

        ' OLE DB parameters are positional "?" marks, as are SQLite's.
        Private Function Prepare() As SqliteCommand
            Dim Cmd As New SqliteCommand(_Sql, _Conn.Sqlite)
            For Each Value As Object In _Parameters.Values
                Cmd.Parameters.Add(New SqliteParameter With {.Value = Value})
            Next
            Return Cmd
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend Values As New List(Of Object)

        Public Function AddWithValue(ByVal ParameterName As String, ByVal Value As Object) As Object
            Values.Add(Value)
            Return Value
        End Function
    End Class

    Public Class OleDbDataReader
        Private _Rows As List(Of Object())
        Private _Index As Integer = -1

        Friend Sub New(ByVal Rows As List(Of Object()))
            _Rows = Rows
        End Sub

        Public Function Read() As Boolean
            _Index += 1
            Return _Index < _Rows.Count
        End Function

        ''' <summary>The rows are read at once, so there is nothing left open.</summary>
        Public Sub Close()
        End Sub

        Default Public ReadOnly Property Item(ByVal Ordinal As Integer) As Object
            Get
                Return _Rows(_Index)(Ordinal)
            End Get
        End Property
    End Class

    ''' <summary>Access's len(text), which SQLite names length.</summary>
    <SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class LenFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
            Return Len(CStr(args(0)))
        End Function
    End Class

End Namespace
