''' <summary>
''' Holds two URL prefixes, for free-licence registration and device information; an email address
''' or serial number is appended to each.
''' </summary>
Module modGlobals


    Public Const gURL_FreeLicence As String = "http://www.sphere-vendor.example/sphere-app-register?email="
    Public Const gURL_ShowDeviceInfo As String = "http://www.sphere-vendor.example/extras/device-information?serial="

End Module
