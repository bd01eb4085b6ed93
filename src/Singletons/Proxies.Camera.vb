Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class CameraConnector
        ''' <summary>
        ''' Passes all five arguments to CvsInSight.Connect unchanged and in the same order. Nothing
        ''' here catches, so any exception from the library reaches the caller as thrown.
        ''' </summary>
        Public Shared Sub Invoke(cam As Cognex.InSight.CvsInSight, host As String, userName As String, password As String, forceConnect As Boolean, connectAsync As Boolean)
            cam.Connect(host, userName, password, forceConnect, connectAsync)
        End Sub
    End Class
    Friend NotInheritable Class CameraDisconnector
        Public Shared Sub Invoke(cam As Cognex.InSight.CvsInSight)
            cam.Disconnect()
        End Sub
    End Class
    Friend NotInheritable Class CameraDisposer
        Public Shared Sub Invoke(cam As Cognex.InSight.CvsInSight)
            cam.Dispose()
        End Sub
    End Class
    Friend NotInheritable Class CameraFactory
        Public Shared Function Invoke() As Cognex.InSight.CvsInSight
            ' Each call builds a separate CvsInSight. A caller that needs one shared camera must
            ' keep the returned instance rather than call this again.
            Return New Cognex.InSight.CvsInSight()
        End Function
    End Class
    Friend NotInheritable Class CameraStatusReader
        Public Shared Function Invoke(cam As Cognex.InSight.CvsInSight) As Cognex.InSight.CvsInSight.StatusConst
            ' Reads Status at the moment of the call with no caching, so two reads can differ if
            ' the camera's state changes between them.
            Return cam.Status
        End Function
    End Class
End Namespace
