''' <summary>
''' Module members are global, shared program-wide; the version is a fixed constant.
''' </summary>
Module modDatosDeSesion
    Public strUsuarioDeSesion As String
    Public Const strVersionDeAplicacion As String = "1.0"

    Public intNumUsuariosPermitidos As Integer
End Module
