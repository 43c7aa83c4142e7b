''' <summary>
''' The program's branding: names and contacts of the maker, the customer version, colours, icon,
''' logo and the pictures of the main window. Both RENTADEX and the updater create one and read it.
''' </summary>
Public Class Applicazione

    Public ReadOnly nome_applicazione As String = "RENTADEX"
    Public ReadOnly versione As String = "BELRILIN"
    Public ReadOnly nome_produttore As String = "BELRILIN"
    Public ReadOnly indirizzo_produttore As String = "Via dell'Industria 1, 00000 Belrilin (IT)"
    Public ReadOnly telefono As String = "+39 000 0000000"
    Public ReadOnly fax As String = "+39 000 0000001"
    Public ReadOnly mail_produttore As String = "info@belrilin.example"
    Public ReadOnly web_produttore As String = "http://www.belrilin.example"

    Public ReadOnly Property highligt() As Image
        Get
            Return Immagine("highligt")
        End Get
    End Property

    Public ReadOnly Property highligt_ecu() As Image
        Get
            Return Immagine("highligt_ecu")
        End Get
    End Property

    Public ReadOnly Property highligt_petrol() As Image
        Get
            Return Immagine("highligt_petrol")
        End Get
    End Property

    Public ReadOnly Property highligt_rail() As Image
        Get
            Return Immagine("highligt_rail")
        End Get
    End Property

    Public ReadOnly Property highligt_reduc() As Image
        Get
            Return Immagine("highligt_reduc")
        End Get
    End Property

    Public ReadOnly Property highligt_sl() As Image
        Get
            Return Immagine("highligt_sl")
        End Get
    End Property

    Public ReadOnly Property micrologo() As Image
        Get
            Return Immagine("micrologo")
        End Get
    End Property

    'Legge un'immagine dalle risorse di questo form
    Private Function Immagine(ByVal nome As String) As Image
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Applicazione))
        Return CType(resources.GetObject(nome), Image)
    End Function

End Class
