Imports NorthernApex.Data
Imports NorthernApex.Logger
Imports NorthernApex.RFID
Imports System.Data.SqlClient
Imports AVEDRO_DLL

''' <summary>
''' Wraps tag-encoding and iProof queries and inserts. Each method first opens the connection from
''' the stored connection string if IsOpen is false. It then builds SQL text by filling format
''' strings such as SelectTagEncoded and InsertTagAct.
''' </summary>
Public Class DBManager
    Inherits SqlConnectionManager
    Protected mConnectionString As String
    ''' <summary>
    ''' Starts True, and each method sets it False when it had to open the connection itself rather
    ''' than finding it already open.
    ''' </summary>
    Protected mDBMgrWasOpen As Boolean = True

    ''' <summary>
    ''' Only stores the string; no connection is opened until a method finds IsOpen false.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        mConnectionString = ConnectionString
    End Sub

    ''' <summary>
    ''' The methods skip Open while IsOpen is true, so a new value only takes effect on the next
    ''' Open they perform.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return mConnectionString
        End Get
        Set(ByVal value As String)
            mConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Reports True when the answer is uncertain: a failed open or a failing query both count as
    ''' encoded, while an empty result gives False.
    ''' </summary>
    Public Function IsTagEncoded(ByVal ProfileName As String, ByVal TagId As String) As Boolean
        If Not IsOpen() Then
            mDBMgrWasOpen = False
            Open(mConnectionString)
            If Not IsOpen() Then Return True
        End If
        Dim bRet As Boolean = False
        Try
            Dim strSql As String = String.Format(SelectTagEncoded, ProfileName, Format_TagID(TagId))
            Using reader = RetrieveDataReader(strSql)
                Try
                    ' If HasRows itself throws, the inner catch leaves bRet False (not encoded).
                    ' An exception from building or running the query reaches the outer catch
                    ' instead and gives True.
                    bRet = reader.HasRows()
                Catch ex As Exception
                End Try
            End Using
        Catch ex As Exception
            bRet = True
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Returns True only when NonQuery reports exactly one affected row; a failed open or any
    ''' exception gives False, and exceptions are logged.
    ''' </summary>
    Public Function InsertTagActivity(ByVal ProfileName As String, ByVal OrderNumber As String, ByVal RollNumber As String, ByVal TagId As String, ByVal SourceRollNumber As String, ByVal SerialData As String) As Boolean
        If Not IsOpen() Then
            mDBMgrWasOpen = False
            Open(mConnectionString)
            If Not IsOpen() Then Return False
        End If
        Dim bRet As Boolean
        Try
            Dim parmString As String = InsertTagAct
            Dim parms(6) As Object 'This is done instead of String.Format( , , , , , ) to circumvent the max 5 param limit
            parms(0) = ProfileName
            parms(1) = Format_OrderNumber(OrderNumber)
            parms(2) = Format_OrderNumber(RollNumber)
            parms(3) = Format_TagID(TagId)
            parms(4) = Format_OrderNumber(SourceRollNumber)
            parms(5) = Format_OrderNumber(SerialData)
            ' Placeholder {6} in InsertTagAct receives the value of _ClientUtcTime after
            ' ToUniversalTime.
            parms(6) = _ClientUtcTime.ToUniversalTime
            Dim strSql As String = String.Format(parmString, parms)
            bRet = (NonQuery(strSql) = 1)
        Catch ex As Exception
            MyLogger.WriteException(LogLevel.Error, "Unable to insert TagActivity", ex)
            Return False
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Performs the same insert as InsertTagActivity but takes the profile name and the order, roll
    ''' and source roll numbers from the counter. A Nothing Counter or Profile throws inside the
    ''' Try, is logged and yields False.
    ''' </summary>
    Friend Function InsertTagActivityEntry(ByVal Counter As Singletons.LabelCounter, ByVal TagId As String, ByVal SerialData As String) As Boolean
        If Not IsOpen() Then
            mDBMgrWasOpen = False
            Open(mConnectionString)
            If Not IsOpen() Then Return False
        End If
        Dim bRet As Boolean
        Try
            Dim parmString As String = InsertTagAct
            Dim parms(6) As Object 'This is done instead of String.Format( , , , , , ) to circumvent the max 5 param limit
            parms(0) = Counter.Profile.ProfileName
            parms(1) = Format_OrderNumber(Counter.OrderNum)
            parms(2) = Format_OrderNumber(Counter.RollNum)
            parms(3) = Format_TagID(TagId)
            parms(4) = Format_OrderNumber(Counter.SourceRollNum)
            parms(5) = Format_OrderNumber(SerialData)
            parms(6) = _ClientUtcTime.ToUniversalTime
            Dim strSql As String = String.Format(parmString, parms)
            bRet = (NonQuery(strSql) = 1)
        Catch ex As Exception
            MyLogger.WriteException(LogLevel.Error, "Unable to insert TagActivity", ex)
            Return False
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' The result is inverted relative to the other methods: True means no record was loaded
    ''' (failed open, no row or exception), and False means iProofValue holds the row read.
    ''' </summary>
    Public Function RetrieveiProofData(ByVal ProfileName As String, ByVal QRCode As String, ByRef iProofValue As iProofData) As Boolean
        iProofValue = Nothing
        If Not IsOpen() Then
            mDBMgrWasOpen = False
            Open(mConnectionString)
            If Not IsOpen() Then Return True
        End If

        Try
            Using DataReader As SqlDataReader = RetrieveDataReader(String.Format(sqlSelectiProof, ProfileName, Format_OrderNumber(QRCode)))
                Try
                    ' Only the first row is read; any further rows are ignored.
                    If (DataReader.Read()) Then
                        iProofValue = New iProofData
                        ' If any cast below throws, the inner catch leaves iProofValue created but
                        ' only partly filled. The method then returns False with the remaining
                        ' fields at their defaults.
                        iProofValue.ID = CInt(Conversion(CStr(DataReader(sqlSelectField_iProofDataID))))
                        iProofValue.iProofID = CStr(Conversion(CStr(DataReader(sqlSelectField_iProofID)))).Trim
                        iProofValue.iProofBC = CStr(Conversion(CStr(DataReader(sqlSelectField_iProofBC)))).Trim
                        iProofValue.iProofBCOffset = CInt(Conversion(CStr(DataReader(sqlSelectField_iProofIDOffset))))
                        iProofValue.iProofCodeLength = CInt(Conversion(CStr(DataReader(sqlSelectField_iProofCodeLength))))
                        iProofValue.iProofNFC = CStr(Conversion(CStr(DataReader(sqlSelectField_iProofNFC)))).Trim
                        iProofValue.TagId = CStr(Conversion(CStr(DataReader(sqlSelectField_TagID)))).Trim
                        iProofValue.TimeStamp = CDate(Conversion(CStr(DataReader(sqlSelectField_Timestamp))))
                    End If
                Catch ex As Exception
                End Try
            End Using
        Catch ex As Exception
            MyLogger.WriteException(LogLevel.Error, "RetrieveiProofData", ex)
        End Try
        Return iProofValue Is Nothing
    End Function

    ''' <summary>
    ''' Writes the profile, tag ID and UTC time into the iProof row selected by iProofValue.ID,
    ''' returning True only when exactly one row is affected. A Nothing iProofValue throws at the ID
    ''' read, is logged and yields False.
    ''' </summary>
    Public Function UpdateiProofTable(ByVal ProfileName As String, ByVal iProofValue As iProofData, ByVal TagId As String) As Boolean
        If Not IsOpen() Then
            mDBMgrWasOpen = False
            Open(mConnectionString)
            If Not IsOpen() Then Return False
        End If
        Dim bRet As Boolean
        Try
            Dim parmString As String = sqlUpdateiProofTable
            ' Only elements 0 through 3 are assigned; element 4 stays Nothing.
            Dim parms(4) As Object 'This is done instead of String.Format( , , , ,...) to circumvent the max 5 param limit
            parms(0) = ProfileName
            parms(1) = Format_TagID(TagId)
            parms(2) = _ClientUtcTime.ToUniversalTime
            parms(3) = CStr(iProofValue.ID)
            Dim strSql As String = String.Format(parmString, parms)
            bRet = (NonQuery(strSql) = 1)
        Catch ex As Exception
            MyLogger.WriteException(LogLevel.Error, "UpdateiProofTable", ex)
            Return False
        End Try
        Return bRet
    End Function

End Class
