Imports System.IO
Imports System.Xml

''' <summary>
''' Connection settings kept in an XML file beside the program. crearArchivoConfguracionXML writes
''' them and leerArchivoConfiguracion loads them into Host, Port, DataBase, User and Password.
''' </summary>
Public Class ClsConfiguracionBDXML

    ''' <summary>
    ''' These start empty rather than Nothing, so they read "" until a write or a successful read
    ''' fills them.
    ''' </summary>
    Public Property Host As String = ""
    Public Property Port As String = ""
    Public Property DataBase As String = ""
    Public Property User As String = ""
    Public Property Password As String = ""

    ''' <summary>
    ''' Shared, so both methods of every instance read and write the same file in the program's
    ''' directory.
    ''' </summary>
    Public Shared Function RutaArchivo() As String
        Return Path.Combine(My.Application.Info.DirectoryPath, "ConfiguracionBD.xml")
    End Function

    ''' <summary>
    ''' No Try here: a failing Save throws to the caller, and since the properties are set only
    ''' after it, they keep their old values.
    ''' </summary>
    Public Sub crearArchivoConfguracionXML(strHost As String, strPort As String, strDataBase As String, strUser As String, strPassword As String)
        Dim docXML As New XmlDocument
        Dim nodoRaiz As XmlElement = docXML.CreateElement("ConfiguracionBD")

        docXML.AppendChild(nodoRaiz)
        ' AppendChild returns the new element, so InnerText is set on it; these element names must
        ' match the paths read back in leerArchivoConfiguracion.
        nodoRaiz.AppendChild(docXML.CreateElement("Host")).InnerText = strHost
        nodoRaiz.AppendChild(docXML.CreateElement("Port")).InnerText = strPort
        nodoRaiz.AppendChild(docXML.CreateElement("DataBase")).InnerText = strDataBase
        nodoRaiz.AppendChild(docXML.CreateElement("User")).InnerText = strUser
        nodoRaiz.AppendChild(docXML.CreateElement("Password")).InnerText = strPassword
        docXML.Save(RutaArchivo())

        Host = strHost
        Port = strPort
        DataBase = strDataBase
        User = strUser
        Password = strPassword
    End Sub

    ''' <summary>
    ''' False when the file is missing or can't be read.
    ''' </summary>
    Public Function leerArchivoConfiguracion() As Boolean
        If Not File.Exists(RutaArchivo()) Then
            Return False
        End If
        Try
            Dim docXML As New XmlDocument
            docXML.Load(RutaArchivo())
            ' A missing element gives Nothing, and the NullReferenceException ends as False, but
            ' properties assigned before it keep their new values.
            Host = docXML.SelectSingleNode("/ConfiguracionBD/Host").InnerText
            Port = docXML.SelectSingleNode("/ConfiguracionBD/Port").InnerText
            DataBase = docXML.SelectSingleNode("/ConfiguracionBD/DataBase").InnerText
            User = docXML.SelectSingleNode("/ConfiguracionBD/User").InnerText
            Password = docXML.SelectSingleNode("/ConfiguracionBD/Password").InnerText
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class
