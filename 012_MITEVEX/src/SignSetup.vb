' Holds named PDF signing profiles (certificate, hash algorithm, signature image placement,
' protection and permission options, destination) and persists the whole list as XML under the
' user's data folder. The collection class wraps a private list, replaces entries whose names
' match ignoring case, and feeds the names to a combo box. __LeerConfiguracion loads the saved
' list, and GuardarConfiguracion writes the in-memory list back over the same file.
Imports System.IO
Imports System.Xml.Serialization
Imports DevExpress.Office.DigitalSignatures

<Serializable()> _
Public Class __PdfSignSetup

  Enum MetodosFirma
    PdfSignature
    PdfDocumentSigner
  End Enum

  Public Property Nombre As String
  Public Property Metodo As MetodosFirma
  Public Property Certificado As String
  Public Property Encriptacion As HashAlgorithmType
  Public Property Password As String
  Public Property RecordarPassword As Boolean

  Public Property Accion As String
  Public Property RutaImagen As String
  Public Property Email As String
  Public Property IncrustarInfoEnImagen As Boolean
  Public Property X_cm As Double
  Public Property Y_cm As Double
  Public Property W_cm As Double
  Public Property H_cm As Double
  Public Property Giro As Integer
  Public Property Pagina As Integer

  Public Property Proteger As Boolean
  Public Property PasswordUsuario As String
  Public Property PasswordPropietario As String
  Public Property PermitirImprimir As Boolean
  Public Property PermitirExtraerDatos As Boolean
  Public Property PermitirModificar As Boolean
  Public Property PermitirRellenarCampos As Boolean
  Public Property ReemplazarOriginal As Boolean
  Public Property Destino As String

End Class

<Serializable()> _
Public Class __ColPdfSignSetup
  Implements ICollection(Of __PdfSignSetup)

  ''' <summary>
  ''' Backing store; entries keep insertion order, and a replaced entry moves to the end.
  ''' </summary>
  Private _col As New List(Of __PdfSignSetup)
  ''' <summary>
  ''' Shared so __LeerConfiguracion can locate the file before any instance exists; the instance
  ''' property returns the same path for saving.
  ''' </summary>
  Shared ReadOnly Property __ArchivoConfiguracion As String
    Get
      Return EVROLIN.Sistema.Carpeta.datosUsuarioRaiz & "\SignSetup.xml"
    End Get
  End Property
  ReadOnly Property ArchivoConfiguracion As String
    Get
      Return __ArchivoConfiguracion
    End Get
  End Property
  ''' <summary>
  ''' StreamWriter overwrites any existing file; returns True whenever it finishes, and
  ''' serialization or IO errors are not caught here.
  ''' </summary>
  Function GuardarConfiguracion() As Boolean
    Dim xs As New XmlSerializer(Me.GetType)
    Using mystream As New StreamWriter(ArchivoConfiguracion)
      xs.Serialize(mystream, Me)
      mystream.Close()
    End Using

    Return True
  End Function
  ''' <summary>
  ''' A missing file and any read or deserialization error both yield an empty collection, the
  ''' latter after MostrarError is called, so callers never receive Nothing.
  ''' </summary>
  Shared Function __LeerConfiguracion() As __ColPdfSignSetup
    Try
      Dim archivo As String = __ArchivoConfiguracion
      If File.Exists(archivo) Then
        Dim col As New __ColPdfSignSetup
        Dim xs As New XmlSerializer(col.GetType)
        Using mystream As New FileStream(archivo, FileMode.Open)
          col = CType(xs.Deserialize(mystream), __ColPdfSignSetup)
          mystream.Close()
        End Using

        Return col
      Else
        Return New __ColPdfSignSetup
      End If
    Catch ex As Exception
      MostrarError(ex, "")
      Return New __ColPdfSignSetup
    End Try
  End Function

#Region "Combo"
  Function RellenaCombo(combo As DevExpress.XtraEditors.ComboBoxEdit) As Boolean
    ' The blank first item lets index 0 mean no profile selected; names follow at index 1 onward
    ' in list order.
    combo.Properties.Items.Clear()
    combo.Properties.Items.Add("")

    For Each setup As __PdfSignSetup In _col
      combo.Properties.Items.Add(setup.Nombre)
    Next
    Return True
  End Function
#End Region

#Region "ICollection(Of __PdfSignSetup)"
  ReadOnly Property Count As Integer Implements ICollection(Of __PdfSignSetup).Count
    Get
      Return _col.Count
    End Get
  End Property

  ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of __PdfSignSetup).IsReadOnly
    Get
      Return False
    End Get
  End Property

  ''' <summary>
  ''' Names are unique ignoring case: adding " firma1 " when "Firma1" exists trims it to "firma1",
  ''' removes "Firma1", then appends the new item at the end.
  ''' </summary>
  Sub Add(item As __PdfSignSetup) Implements ICollection(Of __PdfSignSetup).Add
    item.Nombre = item.Nombre.Trim
    ' An empty name after trimming makes the user type one.
    If item.Nombre = "" Then item.Nombre = InputBox("Nombre")
    If Existe(item.Nombre) Then
      Remove(PdfSignSetup(item.Nombre))
    End If
    _col.Add(item)
  End Sub
  ''' <summary>
  ''' Case-insensitive lookup returning the first match, or Nothing when none matches.
  ''' </summary>
  Function PdfSignSetup(nombre As String) As __PdfSignSetup
    For Each item As __PdfSignSetup In _col
      If nombre.ToUpper = item.Nombre.ToUpper Then
        Return item
      End If
    Next
    Return Nothing
  End Function

  Function Existe(nombre As String) As Boolean
    Dim tmp As __PdfSignSetup = PdfSignSetup(nombre)
    If tmp Is Nothing Then Return False Else Return True
  End Function

  Sub Clear() Implements ICollection(Of __PdfSignSetup).Clear
    _col.Clear()
  End Sub

  ''' <summary>
  ''' Copies in list order starting at arrayIndex, so the array needs Count free slots from that
  ''' position.
  ''' </summary>
  Sub CopyTo(array() As __PdfSignSetup, arrayIndex As Integer) Implements ICollection(Of __PdfSignSetup).CopyTo
    For Each item As __PdfSignSetup In _col
      array(arrayIndex) = item
      arrayIndex += 1
    Next

  End Sub

  ''' <summary>
  ''' Matches by reference identity, unlike the name-based lookup used by Add and Existe.
  ''' </summary>
  Function Contains(item As __PdfSignSetup) As Boolean Implements ICollection(Of __PdfSignSetup).Contains
    For Each elem As __PdfSignSetup In _col
      If elem Is item Then
        Return True
      End If
    Next
    Return False
  End Function

  Function Remove(item As __PdfSignSetup) As Boolean Implements ICollection(Of __PdfSignSetup).Remove
    Return _col.Remove(item)
  End Function

  Function GetEnumerator() As IEnumerator(Of __PdfSignSetup) Implements IEnumerable(Of __PdfSignSetup).GetEnumerator
    Return _col.GetEnumerator
  End Function
  Private Function IEnumerable_GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
    Return _col.GetEnumerator
  End Function

#End Region


End Class
