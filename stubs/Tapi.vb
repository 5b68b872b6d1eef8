' Stand-in for OpenNETCF.Tapi, the phone line of a Windows Mobile device. There is no phone here:
' the line has no handle, so reading the device's serial number through cellcore.dll fails and
' Common.GetIMEINo's own Catch gives 0. No serial number is made up.
Namespace OpenNETCF.Tapi

    Public Enum LINEMEDIAMODE
        INTERACTIVEVOICE = &H4
    End Enum

    Public Enum LINECALLPRIVILEGE
        MONITOR = &H2
    End Enum

    Public Class Line
        Implements System.IDisposable

        Public ReadOnly Property hLine As System.IntPtr
            Get
                Return System.IntPtr.Zero
            End Get
        End Property

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub
    End Class

    Public Class Tapi
        Public Sub Initialize()
        End Sub

        Public Function CreateLine(ByVal deviceID As Integer, ByVal mediaMode As LINEMEDIAMODE, ByVal privilege As LINECALLPRIVILEGE) As Line
            Return New Line()
        End Function

        Public Sub Shutdown()
        End Sub
    End Class

End Namespace
