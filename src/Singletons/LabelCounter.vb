' Tracks a run of labels against a target Limit. RecordSuccess and RecordFailure add to Processed,
' which drives HasRemaining, PercentDone and ProgressText. Skipped counts failures since the last
' success or ResetSkipped call.
Imports LabelInitializer
Namespace Global.Singletons
	Friend Class LabelCounter
		Public Profile As LabelInitializer.ProfileRecord
		Public Limit As Integer
		Public OrderNum As String
		Public RollNum As String
		Public SourceRollNum As String
		Public SerialData As String
		Public Status As ProtocolTables.ProtocolCode
		Private _Successes As Integer = 0
		Private _Failures As Integer = 0
		Private _Skipped As Integer = 0
		Public Sub RecordSuccess()
			_Successes = _Successes + 1
			' A success ends any run of failures, so Skipped holds only consecutive failures.
			_Skipped = 0
		End Sub
		Public Sub RecordFailure()
			_Failures = _Failures + 1
			_Skipped = _Skipped + 1
		End Sub
		Public Sub ResetSkipped()
			_Skipped = 0
		End Sub
		Public ReadOnly Property HasRemaining As Boolean
			Get
				Return Processed < Limit
			End Get
		End Property
		Public ReadOnly Property ProgressText As String
			Get
				' The % pattern scales by 100: with 3 of 8 processed, 0.375 shows as "38%".
				Return Format(PercentDone, "##0%")
			End Get
		End Property
		Public ReadOnly Property PercentDone As Double
			Get
				Return (CDbl(Processed) / CDbl(Limit))
			End Get
		End Property
		Public ReadOnly Property Skipped As Integer
			Get
				Return _Skipped
			End Get
		End Property
		Public ReadOnly Property Processed As Integer
			Get
				Return Successes + Failures
			End Get
		End Property
		Public ReadOnly Property Successes As Integer
			Get
				Return _Successes
			End Get
		End Property
		Public ReadOnly Property Failures As Integer
			Get
				Return _Failures
			End Get
		End Property
		Public ReadOnly Property EstimatedSeconds As Integer
			Get
				' Uses floating division: length 360 and speed 10 give 360/36/2*5+1 = 26 seconds.
				' Without a profile, the default setting is used.
				If Profile IsNot Nothing Then Return CInt(Profile.LabelLength / 36 / (Profile.LabelSpeed / 5) * 5 + 1) Else Return SettingsAccess.Settings.DefaultTagAdvanceTime
			End Get
		End Property
    End Class
End Namespace
