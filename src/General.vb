''' <summary>
''' Values shared by the forms: the settings read from Config.txt, the result codes of the last
''' test run and the explanation that the help button shows.
''' </summary>
Module General
    'Dades de configuració (Config.txt)
    Public Idioma As String = ""
    Public Carpeta As String = ""
    Public IPNodo As String = ""
    Public IPSuperNodo As String = ""
    Public IPProxy As String = ""
    Public NomNode As String = ""
    Public NomSupernode As String = ""
    Public usuario As String = ""
    Public pwd As String = ""
    Public TraceRoute As String = "0"

    'Resultats del test
    Public RedActiva As Integer = 0
    Public NodoActivo As Integer = 0
    Public SupernodoActivo As Integer = 0
    Public ProxyActivo As Integer = 0
    Public InternetActiva As Boolean = False
    Public MensajeExtendio As String = ""

    ''' <summary>
    ''' Splits a text into the pieces between separators, in order, the empty ones included.
    ''' </summary>
    Function Devolverfrases(ByVal texto As String, ByVal separador As String) As List(Of String)
        Return New List(Of String)(texto.Split(New String() {separador}, StringSplitOptions.None))
    End Function
End Module
