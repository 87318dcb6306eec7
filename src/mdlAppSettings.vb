''' <summary>
''' Defines the application's name, version, registration name and purchase link as constants, plus
''' a public registration code.
''' </summary>
Module mdlAppSettings
    Public Const ApplicationName As String = "Virtual 3D Software Box"
    Public Const VersionNum As String = "1.0"
    Public Const RegName As String = "softbox"
    Public Const PurchaseURL As String = "https://sites.fastspring.com/northwindlabs/instant/virtual3dsoftwarebox"

    Public RegCode = "box18346"

End Module
