' SQL Server stand-in for the program's LabelsDB catalog: listens on 127.0.0.1 (port 14330 unless given) and answers
' System.Data.SqlClient over TDS (Tds.vb), keeping the data in a SQLite file (Sql.vb). On first start the file is
' made from the shipped schema src/LabelsDB.sql.
' Usage: mono SqlServer.exe [port] [database file] [schema file]; defaults are found from the repository root.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Data.Sqlite

Module Program
    Friend DbPath As String
    Friend ReadOnly DbLock As New Object

    Sub Main(args As String())
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        While root IsNot Nothing AndAlso Not File.Exists(Path.Combine(root, "src", "LabelsDB.sql"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        root = If(root, Directory.GetCurrentDirectory())
        Dim port = If(args.Length > 0, CInt(args(0)), 14330)
        DbPath = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(root, "run", "LabelsDB.db")))
        If Not File.Exists(DbPath) Then CreateDatabase(If(args.Length > 2, args(2), Path.Combine(root, "src", "LabelsDB.sql")))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:{0}, database {1}", port, DbPath)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New TdsSession(client)
            Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Sub

    ' Runs the schema's GO-separated batches on a new file, then puts the file in place.
    Private Sub CreateDatabase(schema As String)
        Console.WriteLine("creating {0} from {1}", DbPath, schema)
        Directory.CreateDirectory(Path.GetDirectoryName(DbPath))
        Dim building = DbPath & ".new"
        File.Delete(building)
        Using db As New SqliteConnection("Data Source=" & building & ";Pooling=False")
            db.Open()
            TdsSession.AddDateCollation(db)
            For Each part In Regex.Split(File.ReadAllText(schema), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If part.Trim() = "" Then Continue For
                Using command = db.CreateCommand()
                    command.CommandText = TdsSession.Rewrite(part)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
        File.Move(building, DbPath)
    End Sub
End Module
