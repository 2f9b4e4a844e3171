' Helpers that drive Windows Forms controls from text and pointer input. Property names and values
' arrive as strings and are converted by reflection to the target property's type; image values
' are resolved to built-in icons or files beside the application. Other routines choose a resize
' or move cursor from the pointer's position inside a control, and add up control locations along
' the parent chain. A nested wrapper holds one DataGridView and reads its cells as numbers through
' shared helpers that its instance methods delegate to.
Imports System.IO
Imports EVROLIN.Datos
Imports EVROLIN.Dibujo

Partial Public Class Form
  Partial Public Class Control

#Region " Propiedades "

#Region " PropiedadAsignar "
    ''' <summary>
    ''' Returns True only when a converted value that is not Nothing was written to the property. An
    ''' empty property name returns False without doing anything. An unknown property name throws,
    ''' naming the property and the control. A type with no conversion case shows a message box and
    ''' returns False.
    ''' </summary>
    Public Shared Function PropiedadAsignar(Ctl As Object, Propiedad As String, Valor As String) As Boolean
      If Propiedad <> "" Then
        Dim prp As Reflection.PropertyInfo = Ctl.GetType.GetProperty(Propiedad)
        If prp Is Nothing And Propiedad <> "" Then
          Throw New Exception("Propiedad incorrecta: " & Propiedad & vbCrLf & "Control: " & Ctl.ToString)
        End If
        Dim t As System.Type = prp.PropertyType
        Dim val As Object
        Select Case t.ToString
          Case "System.Char"
            If Valor <> "" Then
              ' Only the first character is kept. An empty string gives Nothing, so nothing is
              ' assigned and the function returns False.
              val = CChar(Valor.Substring(0, 1))
            Else
              val = Nothing
            End If
          Case "System.Object", "System.String"
            val = Valor
          Case "System.Int32"
            val = Valor.A_Integer
          Case "System.Int64"
            val = Valor.A_Long
          Case "System.Drawing.Color"
            val = Colores.ColorPorNombre(Valor)
          Case "System.Windows.Forms.AnchorStyles"
            Dim anc As AnchorStyles = AnchorStyles.None
            ' Flags are found by substring, so "Top, Left" gives Top Or Left; text with no known
            ' word gives None, which is still assigned.
            If InStr(Valor, "Bottom") > 0 Then anc = anc Or AnchorStyles.Bottom
            If InStr(Valor, "Left") > 0 Then anc = anc Or AnchorStyles.Left
            If InStr(Valor, "Right") > 0 Then anc = anc Or AnchorStyles.Right
            If InStr(Valor, "Top") > 0 Then anc = anc Or AnchorStyles.Top
            val = anc
          Case "System.Boolean"
            ' Empty text is False, numeric text is True when nonzero, and other text is True when
            ' it starts with T, S or V, so "Si" is True and "No" is False.
            If Valor = "" Then
              val = False
            ElseIf IsNumeric(Valor) Then
              val = CInt(Valor) <> 0
            Else
              Select Case Valor.Substring(0, 1).ToUpper
                Case "T", "S", "V"
                  val = True
                Case Else
                  val = False
              End Select
            End If
          Case "System.Windows.Forms.BorderStyle"
            Select Case Valor.ToUpper
              Case "Fixed3D".ToUpper : val = BorderStyle.Fixed3D
              Case "FixedSingle".ToUpper : val = BorderStyle.FixedSingle
              Case "None".ToUpper : val = BorderStyle.None
              ' An unknown name leaves val as Nothing, so the property keeps its value and the
              ' function returns False; DockStyle below instead falls back to None and assigns it.
              Case Else : val = Nothing
            End Select
          Case "System.Windows.Forms.DockStyle"
            Dim Dock As DockStyle = DockStyle.None
            Select Case Valor.ToUpper
              Case "Bottom".ToUpper : Dock = DockStyle.Bottom
              Case "Fill".ToUpper : Dock = DockStyle.Fill
              Case "Left".ToUpper : Dock = DockStyle.Left
              Case "None".ToUpper : Dock = DockStyle.None
              Case "Right".ToUpper : Dock = DockStyle.Right
              Case "Top".ToUpper : Dock = DockStyle.Top
              Case Else : Dock = DockStyle.None
            End Select
            val = Dock
          Case "System.Drawing.Image"
            val = ObtenerImagen(Valor)
          Case "System.Drawing.ContentAlignment"
            Dim al As ContentAlignment = Nothing
            Select Case Valor
              Case "TopLeft" : al = ContentAlignment.TopLeft
              Case "MiddleLeft" : al = ContentAlignment.MiddleLeft
              Case "BottomLeft" : al = ContentAlignment.BottomLeft
              Case "TopCenter" : al = ContentAlignment.TopCenter
              Case "MiddleCenter" : al = ContentAlignment.MiddleCenter
              Case "BottomCenter" : al = ContentAlignment.BottomCenter
              Case "TopRight" : al = ContentAlignment.TopRight
              Case "MiddleRight" : al = ContentAlignment.MiddleRight
              Case "BottomRight" : al = ContentAlignment.BottomRight
              Case Else : al = Nothing
            End Select
            val = al
            ' An unmatched name leaves al at zero, which no ContentAlignment member uses, so val
            ' is cleared and nothing is assigned.
            If IsNumeric(val) AndAlso CInt(val) = 0 Then val = Nothing
          Case "System.Windows.Forms.FormStartPosition"
            Dim pos As FormStartPosition = FormStartPosition.Manual
            Select Case Valor
              Case "CenterParent" : pos = FormStartPosition.CenterParent
              Case "CenterScreen" : pos = FormStartPosition.CenterScreen
              Case "Manual" : pos = FormStartPosition.Manual
              Case "WindowsDefaultBounds" : pos = FormStartPosition.WindowsDefaultBounds
              Case "WindowsDefaultLocation" : pos = FormStartPosition.WindowsDefaultLocation
              Case Else : pos = FormStartPosition.Manual
            End Select
            val = pos
          Case "System.Drawing.Font"
            If Valor = "" Then
              val = Nothing
            Else
              ' The first two VCad calls read the name and the size. Whatever is left in Valor
              ' after them is treated as style letters.
              Dim nom As String = VCad(Valor, ";")
              Dim tam As Single = VCad(Valor, ";").A_Double
              If Valor = "" Then
                ' Obtenemos la fuente sin estilo
                val = New Drawing.Font(nom, tam)
              Else
                ' Obtenemos los estilos sin duplicados
                Dim estilo As FontStyle
                ' Each remaining letter is ORed into the style, so repeats have no further effect.
                ' "BI" gives Bold Or Italic, "N" also means Bold, and unknown letters are ignored.
                While Valor <> ""
                  Dim letra As String = Valor.Substring(0, 1)
                  Valor = Valor.Substring(1)
                  Select Case letra.ToUpper
                    Case "B", "N" : estilo = estilo Or FontStyle.Bold
                    Case "R" : estilo = estilo Or FontStyle.Regular
                    Case "I" : estilo = estilo Or FontStyle.Italic
                    Case "S" : estilo = estilo Or FontStyle.Strikeout
                    Case "U" : estilo = estilo Or FontStyle.Underline
                  End Select
                End While
                val = New Drawing.Font(nom, tam, estilo)
              End If
            End If
          Case "System.Windows.Forms.ComboBoxStyle"
            Dim est As ComboBoxStyle
            Select Case Valor.ToUpper
              Case "Simple".ToUpper : est = ComboBoxStyle.Simple
              ' "Lista" and "List" are accepted as aliases for DropDownList. Any other text,
              ' including empty, gives DropDown.
              Case "DropDownList".ToUpper, "Lista".ToUpper, "List".ToUpper : est = ComboBoxStyle.DropDownList
              Case Else : est = ComboBoxStyle.DropDown
            End Select
            val = est
          Case Else
            MsgBox("Tipo pendiente de implementar: " & t.ToString)
            val = Nothing
        End Select
        If val IsNot Nothing Then
          ' For Tag the new text is appended on a new line after the existing value rather than
          ' replacing it, so repeated calls accumulate.
          If Propiedad = "Tag" Then
            ' Añadimos el valor existente (si existe) al asignado.
            Dim v As Object = prp.GetValue(Ctl, Nothing)
            If v IsNot Nothing Then val = v.ToString & vbCrLf & val.ToString
          End If
          prp.SetValue(Ctl, val, Nothing)
          Return True
        End If
      End If
      Return False
    End Function
#End Region
#Region " ObtenerImagen "
    ''' <summary>
    ''' Brace tokens are compared in upper case, so "{ok}" matches the built-in 16x16 Ok image.
    ''' Anything else is treated as a file path, and Nothing is returned when it is empty, the file
    ''' is missing or loading fails.
    ''' </summary>
    Public Shared Function ObtenerImagen(Valor As String) As Image
      Select Case Valor.ToUpper
        Case "{ACEPTAR}", "{ACEPTAR_16}", "{OK}", "{OK_16}"
          ObtenerImagen = My.Resources.Ok_16x16
        Case "{CANCELAR}", "{CANCELAR_16}"
          ObtenerImagen = My.Resources.Cancel_16x16
        Case "{CERRAR}", "{CERRAR_16}"
          ObtenerImagen = My.Resources.Close_16x16
        Case "{BORRAR}", "{ELIMINAR}"
          ObtenerImagen = My.Resources.Delete_16x16
        Case "{NUEVO}"
          ObtenerImagen = My.Resources.New_16x16
        Case "{ABRIR}"
          ObtenerImagen = My.Resources.Open_16x16
        Case "{GUARDAR}", "{GRABAR}"
          ObtenerImagen = My.Resources.Save_16x16
        Case "{PROPIEDADES}"
          ObtenerImagen = My.Resources.Propiedades_16x16
        Case Else
          If Valor = "" Then
            Return Nothing
          Else
            ' Obtener la imagen del archivo, con la posible ruta
            Valor = Valor.Replace("{AppPath}", My.Application.Info.DirectoryPath)
            Dim nombre As String
            ' In VB "\\" is two literal backslashes, so UNC-style paths and paths with a drive
            ' colon are used as given. Other paths are taken relative to the application folder.
            If InStr(Valor, "\\") > 0 Or InStr(Valor, ":") > 0 Then
              nombre = Valor
            Else
              nombre = My.Application.Info.DirectoryPath & "\" & Valor
            End If
            If File.Exists(nombre) Then
              Try
                Return New Bitmap(nombre)
              Catch ex As Exception
                Return Nothing
              End Try
            Else
              Return Nothing
            End If
          End If
      End Select
    End Function
#End Region

#End Region

#Region " Eventos Control "

#Region " ColocarCursorMover "

    ''' <summary>
    ''' Returns True and sets a cursor when the pointer lies in one of nine hot zones: the four
    ''' corners, the four edge midpoints and the centre. respEsquina reports which zone. Elsewhere
    ''' it restores the default cursor, sets Ninguna and returns False, and any exception also
    ''' returns False.
    ''' </summary>
    Public Shared Function ColocarCursorMover(c As System.Windows.Forms.Control, x As Integer, y As Integer, Optional pixels As Integer = 5, Optional ByRef respEsquina As Form.Control.Esquinas = Esquinas.Ninguna) As Boolean
      Dim izq As Boolean, der As Boolean, cen As Boolean
      Try
        Dim w As Integer = c.Width : Dim h As Integer = c.Height
        ' Horizontal band: with w = 100 and pixels = 5, x <= 5 is left, x >= 95 is right, and 45
        ' to 55 is centre. Left is tested first, so it wins on very narrow controls.
        If x <= pixels Then izq = True _
        Else If x >= (w - pixels) Then der = True _
        Else If (x >= (w / 2) - pixels) AndAlso (x <= (w / 2) + pixels) Then cen = True
        ' This reduces to cen Or der Or izq: vertical bands are checked only when x fell in some
        ' horizontal band.
        If Not (Not cen AndAlso Not der) OrElse izq Then
          If y <= pixels Then
            If der Then c.Cursor = Cursors.SizeNESW : respEsquina = Esquinas.NE : Return True
            If izq Then c.Cursor = Cursors.SizeNWSE : respEsquina = Esquinas.NW : Return True
            If cen Then c.Cursor = Cursors.SizeNS : respEsquina = Esquinas.N : Return True
          ElseIf y >= (h - pixels) Then
            If der Then c.Cursor = Cursors.SizeNWSE : respEsquina = Esquinas.SE : Return True
            If izq Then c.Cursor = Cursors.SizeNESW : respEsquina = Esquinas.SW : Return True
            If cen Then c.Cursor = Cursors.SizeNS : respEsquina = Esquinas.S : Return True
          ElseIf (y >= (h / 2) - pixels) AndAlso (y <= (h / 2) + pixels) Then
            If der Then c.Cursor = Cursors.SizeWE : respEsquina = Esquinas.E : Return True
            If izq Then c.Cursor = Cursors.SizeWE : respEsquina = Esquinas.W : Return True
            If cen Then c.Cursor = Cursors.SizeAll : respEsquina = Esquinas.C : Return True
          End If
        End If

        respEsquina = Form.Control.Esquinas.Ninguna
        c.Cursor = Cursors.Default
        Return False
      Catch ex As Exception
        Return False
      End Try
    End Function

#End Region

    ''' <summary>
    ''' Walks up the parent chain recursively, summing each Location until it reaches a control with
    ''' no parent or the parent equal to respectoPadre. Example: form at (100,50), panel at (5,5) on
    ''' it, button at (10,20) on the panel gives (115,75), plus AnchoBorde and AltoBorde of the
    ''' form. Nothing input or any exception gives (0,0).
    ''' </summary>
    Public Shared Function Posicion(ByVal Ctr As System.Windows.Forms.Control, Optional respectoPadre As System.Windows.Forms.Control = Nothing) As Point
      Try
        If Ctr Is Nothing Then Return New Point(0, 0)
        If Ctr.Parent Is Nothing OrElse Ctr.Parent Is respectoPadre Then Return Ctr.Location
        Dim punto As Point = Posicion(Ctr.Parent, respectoPadre)
        punto.X += Ctr.Location.X
        punto.Y += Ctr.Location.Y
        ' The form borders are added only at the level whose parent is a Form, because child
        ' locations are measured inside the client area.
        If TypeOf (Ctr.Parent) Is System.Windows.Forms.Form Then
          Dim frm As System.Windows.Forms.Form = Ctr.Parent
          punto.X += AnchoBorde(frm)
          punto.Y += AltoBorde(frm)
        End If
        Return punto
      Catch ex As Exception
        Return New Point(0, 0)
      End Try
    End Function

#End Region

#Region " __DataGr Asistente DataGridView "
    Partial Public Class __DataGr
      Public Sub New(dataGr_ As DataGridView)
        ' The grid is stored before __Eventos is built because the events helper is given the same
        ' grid.
        _dataGr = dataGr_
        _eventos = New __Eventos(_dataGr)
      End Sub

      Private _eventos As __Eventos
      Public ReadOnly Property Eventos As __Eventos
        Get
          Return _eventos
        End Get
      End Property

      Public Function DimeValor(columna As Integer, fila As Integer) As Double
        Return __DimeValor(_dataGr, columna, fila)
      End Function
      ''' <summary>
      ''' Returns 0 for an empty cell or a non-numeric value. Bad indexes or other errors are shown
      ''' through Util.MostrarError and also give 0, so callers cannot tell a real zero from a
      ''' failure.
      ''' </summary>
      Public Shared Function __DimeValor(DataGr As DataGridView, columna As Integer, fila As Integer) As Double
        Try
          If DataGr(columna, fila).Value Is Nothing Then Return 0
          If IsNumeric(DataGr(columna, fila).Value) Then Return CDbl(DataGr(columna, fila).Value)
          Return 0
        Catch ex As Exception
          Util.MostrarError(ex, "")
          Return 0
        End Try
      End Function

      ''' <summary>
      ''' Like DimeValor, this delegates to its shared counterpart, passing the wrapped grid.
      ''' </summary>
      Public Function DimeValorI(columna As Integer, fila As Integer) As Integer
        Return __DimeValorI(_dataGr, columna, fila)
      End Function

    End Class
#End Region

  End Class
End Class
