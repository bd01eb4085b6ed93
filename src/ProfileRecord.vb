''' <summary>
''' Holds one label profile's settings as plain fields, filled by hand or copied from a typed data
''' row. The copy turns the row's comma lists of lock blocks and options into binary digit strings
''' through the BitArray module: the text overload builds a Long mask, and the Long overload writes
''' that mask in base 2.
''' </summary>
Public Class ProfileRecord
	Public ProfileID As Integer
	Public ProfileName As String
	Public ProfileDescription As String
	Public ReadOnlyProfile As Boolean
	Public TagType As String
	Public LabelLength As Integer
	Public LabelSpeed As Integer
	Public LabelStop As Integer
	Public ScanRetries As Integer
	Public ScanTimeOut As Integer
	Public ReadPower As Integer
	Public ConstantBytes As Integer
	Public BlockData As String
	Public DataLength As Integer
	Public LockBlocks As String
	Public ProfileOptions As String
	Public Sub New()
	End Sub
	Public Sub New(ByVal Value As LabelsDBDataSet.ProfilesRow)
		With Value
			BlockData = .BlockData
			ConstantBytes = .ConstantBytes
			DataLength = .DataLength
			LabelLength = .LabelLength
			LabelSpeed = .LabelSpeed
			LabelStop = .LabelStop
			' A null lock list becomes "0". Otherwise "1,3" sets mask 10 and gives "1010", highest
			' bit first.
			If Not .IsLockBlocksNull Then LockBlocks = BitArray.Bin(.LockBlocks, False) Else LockBlocks = Bin(0)
			ProfileDescription = .ProfileDescription
			ProfileID = .ProfileID
			ProfileName = .ProfileName
			' Reversed, "1,3" gives "0101", so character i is bit i. A null list leaves
			' ProfileOptions as Nothing, unlike LockBlocks.
			If Not .IsProfileOptionsNull Then ProfileOptions = BitArray.Bin(.ProfileOptions, Reverse:=True) Else ProfileOptions = Nothing
			ReadOnlyProfile = .ReadOnlyProfile
			ReadPower = .ReadPower
			ScanRetries = .ScanRetries
			ScanTimeOut = .ScanTimeOut
			TagType = .TagType
		End With
	End Sub
End Class

Friend Module BitArray
	''' <summary>
	''' The numbers of the comma list Value as set bits, in binary digits from the highest bit, or
	''' from bit 0 when Reverse. Items that are not numbers from 0 to 63 set no bit.
	''' </summary>
	Friend Function Bin(ByVal Value As String, ByVal Reverse As Boolean) As String
		Dim mask As Long = 0
		Dim n As Integer
		For Each item As String In Value.Split(","c)
			If Integer.TryParse(item, n) AndAlso n >= 0 AndAlso n < 64 Then mask = mask Or (1L << n)
		Next
		Return If(Reverse, StrReverse(Bin(mask)), Bin(mask))
	End Function

	Friend Function Bin(ByVal Value As Long) As String
		' No leading zeros are written: 0 gives "0", and a mask with bit 63 set is negative and
		' gives all 64 digits.
		Return Convert.ToString(Value, 2)
	End Function
End Module
