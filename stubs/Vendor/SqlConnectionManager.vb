' Stands in for the vendor database base class NorthernApex.Data.SqlConnectionManager: one SQL Server
' connection over System.Data.SqlClient, value quoting, and the SQL texts (Tags and iProof tables of
' src/LabelsDB.sql) that derived classes fill in with String.Format.
Imports System.Data.SqlClient

Namespace NorthernApex.Data

    Public Class SqlConnectionManager
        ' {0} profile name, {1} quoted tag ID
        Protected Const SelectTagEncoded As String = "SELECT recID FROM Tags WHERE ProfileName = '{0}' AND TagID = {1}"
        ' {0} profile name, {1} order, {2} roll, {3} tag ID, {4} source roll, {5} serial data (all but {0} quoted), {6} UTC time
        Protected Const InsertTagAct As String = "INSERT INTO Tags (ProfileName, OrderNum, RollNum, TagID, SourceRollNum, SerialData, InitializedStamp) VALUES ('{0}', {1}, {2}, {3}, {4}, {5}, '{6:s}')"
        ' {0} profile name, {1} quoted barcode
        Protected Const sqlSelectiProof As String = "SELECT ID, iProofID, iProofBC, iProofIDOffset, iProofCodeLength, iProofNFC, TagID, Timestamp FROM iProof WHERE ProfileName = '{0}' AND iProofBC = {1}"
        ' {0} profile name, {1} quoted tag ID, {2} UTC time, {3} proof ID
        Protected Const sqlUpdateiProofTable As String = "UPDATE iProof SET TagID = {1}, Timestamp = '{2:s}' WHERE ProfileName = '{0}' AND ID = {3}"
        Protected Const sqlSelectField_iProofDataID As String = "ID"
        Protected Const sqlSelectField_iProofID As String = "iProofID"
        Protected Const sqlSelectField_iProofBC As String = "iProofBC"
        Protected Const sqlSelectField_iProofIDOffset As String = "iProofIDOffset"
        Protected Const sqlSelectField_iProofCodeLength As String = "iProofCodeLength"
        Protected Const sqlSelectField_iProofNFC As String = "iProofNFC"
        Protected Const sqlSelectField_TagID As String = "TagID"
        Protected Const sqlSelectField_Timestamp As String = "Timestamp"

        Protected ReadOnly MyLogger As New Logger
        Private _connection As SqlConnection

        Protected ReadOnly Property _ClientUtcTime As DateTime
            Get
                Return DateTime.UtcNow
            End Get
        End Property

        ''' <summary>A connection that fails to open is logged, and IsOpen stays False.</summary>
        Public Sub Open(connectionString As String)
            Close()
            Try
                _connection = New SqlConnection(connectionString)
                _connection.Open()
            Catch ex As Exception
                MyLogger.WriteException(Logger.LogLevel.Error, "Unable to open the database", ex)
            End Try
        End Sub

        Public Function IsOpen() As Boolean
            Return _connection IsNot Nothing AndAlso _connection.State = System.Data.ConnectionState.Open
        End Function

        Public Sub Close()
            If _connection IsNot Nothing Then _connection.Dispose()
            _connection = Nothing
        End Sub

        Public Function RetrieveDataReader(sql As String) As SqlDataReader
            Using command As New SqlCommand(sql, _connection)
                Return command.ExecuteReader()
            End Using
        End Function

        Public Function NonQuery(sql As String) As Integer
            Using command As New SqlCommand(sql, _connection)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>Quoted SQL literal with its quotes doubled; Nothing gives NULL.</summary>
        Protected Shared Function Format_TagID(value As String) As String
            If value Is Nothing Then Return "NULL"
            Return "'" & value.Replace("'", "''") & "'"
        End Function

        Protected Shared Function Format_OrderNumber(value As String) As String
            Return Format_TagID(value)
        End Function

        ''' <summary>Column text as a value: trimmed, Nothing as empty.</summary>
        Protected Shared Function Conversion(value As String) As Object
            Return If(value, String.Empty).Trim()
        End Function
    End Class
End Namespace
