' Stands in for the camera SDK Cognex.InSight: the camera answers when the field file names its
' job's symbolic tags (camera-tag lines); each acquisition reads the next camera line as the label text.
Imports System.Drawing

Namespace Cognex.InSight

    Public Enum CvsInSightState
        NotConnected
        Offline
        Online
    End Enum

    Public Enum CvsStatusLevel
        Ok
        [Error]
    End Enum

    Public Enum CvsResultSetStatus
        Located
        LocateFailed
    End Enum

    Public Enum CvsResultCode
        Success
        Failure
    End Enum

    Public Class CvsInSight
        Implements IDisposable

        Public Enum StatusConst
            CVS_OFFLINE
            CVS_ONLINE
        End Enum

        ''' <summary>Index of the next camera line; one program run reads each line once, in file order.</summary>
        Private Shared _nextRead As Integer

        Public ReadOnly Property State As CvsInSightState
        ''' <summary>Nothing before the first acquisition and once the camera lines are used up.</summary>
        Public ReadOnly Property Results As CvsResultSet

        Public ReadOnly Property Status As StatusConst
            Get
                Return If(State = CvsInSightState.Online, StatusConst.CVS_ONLINE, StatusConst.CVS_OFFLINE)
            End Get
        End Property

        ''' <summary>Host, user and password are not checked: there is one camera, the field file's.</summary>
        Public Sub Connect(host As String, userName As String, password As String, forceConnect As Boolean, connectAsync As Boolean)
            _State = If(FieldFile.Load().Find("camera-tag").Any(), CvsInSightState.Online, CvsInSightState.NotConnected)
        End Sub

        Public Sub Disconnect()
            _State = CvsInSightState.NotConnected
            _Results = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

        ''' <summary>Takes a picture: the next camera line becomes Results.</summary>
        Public Sub ManualAcquire(wait As Boolean)
            _Results = Nothing
            If State <> CvsInSightState.Online Then Return
            Dim reads = FieldFile.Load().Find("camera").ToList()
            If _nextRead >= reads.Count Then Return
            _Results = New CvsResultSet(reads(_nextRead).Rest)
            _nextRead += 1
        End Sub

        Public ReadOnly Property SymbolicTags As CvsSymbolicTagCollection
            Get
                Dim names = If(State = CvsInSightState.Online, FieldFile.Load().Find("camera-tag").Where(Function(l) l.Words.Length > 1).Select(Function(l) l.Words(1)), Enumerable.Empty(Of String)())
                Return New CvsSymbolicTagCollection(names.ToList())
            End Get
        End Property
    End Class

    Public Class CvsSymbolicTagCollection
        Private ReadOnly _names As List(Of String)

        Friend Sub New(names As List(Of String))
            _names = names
        End Sub

        ''' <summary>Nothing when the job has no tag of that name (case-insensitive).</summary>
        Default Public ReadOnly Property Item(name As String) As CvsSymbolicTag
            Get
                Dim i = _names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
                Return If(i < 0, Nothing, New CvsSymbolicTag(New CvsCellLocation(i)))
            End Get
        End Property
    End Class

    Public Class CvsSymbolicTag
        Friend Sub New(location As CvsCellLocation)
            CellLocation = location
        End Sub

        Public ReadOnly Property CellLocation As CvsCellLocation
    End Class

    ''' <summary>Row i holds the cell of the job's i-th symbolic tag; a new location (row -1) is no tag's cell.</summary>
    Public Class CvsCellLocation
        Friend ReadOnly Row As Integer = -1

        Public Sub New()
        End Sub

        Friend Sub New(row As Integer)
            Me.Row = row
        End Sub
    End Class

    ''' <summary>One acquisition. An empty camera line is a picture in which no label text was found.</summary>
    Public Class CvsResultSet
        Private ReadOnly _text As String

        Friend Sub New(text As String)
            _text = text
        End Sub

        Private ReadOnly Property Found As Boolean
            Get
                Return _text.Length > 0
            End Get
        End Property

        Public ReadOnly Property MostSevereStatus As CvsStatusLevel
            Get
                Return If(Found, CvsStatusLevel.Ok, CvsStatusLevel.Error)
            End Get
        End Property

        Public ReadOnly Property Status As CvsResultSetStatus
            Get
                Return If(Found, CvsResultSetStatus.Located, CvsResultSetStatus.LocateFailed)
            End Get
        End Property

        Public ReadOnly Property ResultCode As CvsResultCode
            Get
                Return If(Found, CvsResultCode.Success, CvsResultCode.Failure)
            End Get
        End Property

        Public ReadOnly Property Cells As CvsCellCollection
            Get
                Return New CvsCellCollection(_text)
            End Get
        End Property

        Public ReadOnly Property Image As CvsImage
            Get
                Return New CvsImage(_text)
            End Get
        End Property
    End Class

    Public Class CvsCellCollection
        Private ReadOnly _text As String

        Friend Sub New(text As String)
            _text = text
        End Sub

        ''' <summary>The cells of the symbolic tags hold the label text; any other cell is empty.</summary>
        Default Public ReadOnly Property Item(location As CvsCellLocation) As Cell.CvsCell
            Get
                Return New Cell.CvsCell(If(location IsNot Nothing AndAlso location.Row >= 0, _text, ""))
            End Get
        End Property
    End Class

    ''' <summary>The picture: the label text in black on white.</summary>
    Public Class CvsImage
        Private ReadOnly _text As String

        Friend Sub New(text As String)
            _text = text
        End Sub

        Public Function ToBitmap() As Bitmap
            Dim picture As New Bitmap(320, 80)
            Using g = Graphics.FromImage(picture), f As New Font(FontFamily.GenericMonospace, 16)
                g.Clear(Color.White)
                g.DrawString(_text, f, Brushes.Black, 8, 24)
            End Using
            Return picture
        End Function
    End Class

End Namespace

Namespace Cognex.InSight.Cell
    Public Class CvsCell
        Friend Sub New(value As String)
            Me.Value = value
        End Sub

        Public ReadOnly Property Value As String
    End Class
End Namespace
