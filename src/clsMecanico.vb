''' <summary>
''' Holds one mechanic's record: ID, RFC, name, status, address, city, postal code, phone, a labour
''' percentage, an amount per job, a payment method and comments, plus the fixed 'CSM' setup key.
''' Every property only reads or writes its field, so nothing here relates the percentage to the
''' per-job amount. The constructor sets every field to empty text or zero, except the status.
''' </summary>
Public Class clsMecanico
    Private strID As String
    Private strRFC As String
    Private strNombre As String
    ''' <summary>
    ''' A constant placed among the fields, so SetupID has no setter and is the same for every
    ''' mechanic.
    ''' </summary>
    Private Const strSetupID As String = "CSM"
    Private strStatus As String
    Private strDireccion As String
    Private strCiudad As String
    Private strCodigoPostal As String
    Private strTelefono As String
    Private decPctjMObra As Decimal
    Private decImporteXTrabajo As Decimal
    Private strFormaPago As String
    Private strComentarios As String

    Public Property ID As String
        Get
            Return strID
        End Get
        Set(value As String)
            strID = value
        End Set
    End Property
    Public Property RFC As String
        Get
            Return strRFC
        End Get
        Set(value As String)
            strRFC = value
        End Set
    End Property
    Public Property Nombre As String
        Get
            Return strNombre
        End Get
        Set(value As String)
            strNombre = value
        End Set
    End Property
    Public ReadOnly Property SetupID As String
        Get
            Return strSetupID
        End Get
    End Property
    Public Property Status As String
        Get
            Return strStatus
        End Get
        Set(value As String)
            strStatus = value
        End Set
    End Property
    Public Property Direccion As String
        Get
            Return strDireccion
        End Get
        Set(value As String)
            strDireccion = value
        End Set
    End Property
    Public Property Ciudad As String
        Get
            Return strCiudad
        End Get
        Set(value As String)
            strCiudad = value
        End Set
    End Property
    Public Property CodigoPostal As String
        Get
            Return strCodigoPostal
        End Get
        Set(value As String)
            strCodigoPostal = value
        End Set
    End Property
    Public Property Telefono As String
        Get
            Return strTelefono
        End Get
        Set(value As String)
            strTelefono = value
        End Set
    End Property
    ''' <summary>
    ''' No range is enforced on this value; it is stored exactly as given.
    ''' </summary>
    Public Property PctjMObra As Decimal
        Get
            Return decPctjMObra
        End Get
        Set(value As Decimal)
            decPctjMObra = value
        End Set
    End Property
    Public Property ImporteXTrabajo As Decimal
        Get
            Return decImporteXTrabajo
        End Get
        Set(value As Decimal)
            decImporteXTrabajo = value
        End Set
    End Property
    Public Property FormaPago As String
        Get
            Return strFormaPago
        End Get
        Set(value As String)
            strFormaPago = value
        End Set
    End Property
    Public Property Comentarios As String
        Get
            Return strComentarios
        End Get
        Set(value As String)
            strComentarios = value
        End Set
    End Property
    Public Sub New()
        ' The default status is the full word Activo, while clsMarca and clsModelo default to a
        ' single letter. Code that compares statuses must use the form each class stores.
        strStatus = "Activo"
        strID = ""
        strRFC = ""
        ' Nombre, Direccion, CodigoPostal and Ciudad go through their properties and the rest go
        ' straight to fields; the setters only store, so both routes give the same result.
        Nombre = ""
        Direccion = ""
        CodigoPostal = ""
        Ciudad = ""
        strTelefono = ""
        decPctjMObra = 0
        decImporteXTrabajo = 0
        strFormaPago = ""
        strComentarios = ""
    End Sub
End Class
