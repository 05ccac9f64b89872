' Stand-in for the VillaSoft device notification library (not served by any registry). It
' would report USB devices arriving and leaving; there are no device events here, so neither
' event is ever raised.
Namespace VillaSoft.Framework.DeviceNotification

    Public Class VSDeviceNotificationEventArgs
        Inherits EventArgs
        Public ReadOnly Property DeviceName As String
        Public Sub New(ByVal deviceName As String)
            Me.DeviceName = deviceName
        End Sub
    End Class

    Public Delegate Sub VSDeviceNotificationEventHandler(ByVal sender As Object, ByVal e As VSDeviceNotificationEventArgs)

    Public Class VSDeviceNotification
        Public Event Arrived As VSDeviceNotificationEventHandler
        Public Event Removed As VSDeviceNotificationEventHandler

        Public Sub New(ByVal form As Form, ByVal deviceClass As Guid)
        End Sub
    End Class

End Namespace
