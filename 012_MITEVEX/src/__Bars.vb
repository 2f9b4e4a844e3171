' Shared helpers for DevExpress bar and ribbon menus. They switch the enabled state or visibility
' of a submenu tree, find ribbon pages, groups, submenus and buttons by caption or name ignoring
' case, and build buttons from a BBI_Def. To add a button, the __CreateBarButtonItemLink overloads
' narrow a ribbon, page, group, bar or submenu down to one BarItemLinkCollection. Then
' __FindCreateMenus walks the separator-split caption, finding or creating one nested submenu per
' segment; a leading dot on the rest turns on BeginGroup, and __CreateBarButtonItem builds the
' item. The nested __Ribbon class wraps one RibbonBarManager or BarManager, keeps the submenu and
' button links it adds in a list so they can be removed later, and raises BBI_Creado for each
' button it builds.
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Partial Public Class __DX
    Public Class __Bars
#Region "Estados"
        ''' <summary>
        ''' Walks the submenu depth first: nested BarSubItems recurse with the same flag, plain
        ''' items are set directly, and bsi itself is set last. With aplicarAHijos False only bsi
        ''' changes. An exception is shown through Util.DarAlerta and gives False, but changes
        ''' already made stay. A nested call that fails shows its own alert and returns False, which
        ''' is ignored here, so the outer call can still return True.
        ''' </summary>
        Public Shared Function __ChangeEnabled(bsi As BarSubItem, enabled As Boolean, Optional aplicarAHijos As Boolean = True) As Boolean
            Try
                If (aplicarAHijos) Then
                    For Each l As BarItemLink In bsi.ItemLinks
                        If TypeOf l.Item Is BarSubItem Then
                            __ChangeEnabled(l.Item, enabled, aplicarAHijos)
                        Else
                            l.Item.Enabled = enabled
                        End If
                    Next
                End If
                bsi.Enabled = enabled
                Return True
            Catch ex As Exception
                Util.DarAlerta(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Same depth-first walk and error handling as __ChangeEnabled, copying one
        ''' BarItemVisibility value to every item and submenu below bsi and then to bsi.
        ''' </summary>
        Public Shared Function __ChangeVisibility(bsi As BarSubItem, v As BarItemVisibility, Optional aplicarAHijos As Boolean = True) As Boolean
            Try
                If (aplicarAHijos) Then
                    For Each l As BarItemLink In bsi.ItemLinks
                        If TypeOf l.Item Is BarSubItem Then
                            __ChangeVisibility(l.Item, v, aplicarAHijos)
                        Else
                            l.Item.Visibility = v
                        End If
                    Next
                End If
                bsi.Visibility = v
                Return True
            Catch ex As Exception
                Util.DarAlerta(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Groups take a Boolean Visible while items take BarItemVisibility, so the flag is mapped
        ''' first (True to Always, False to Never). The mapped value is then pushed into the group's
        ''' items and nested submenus before the group itself is set.
        ''' </summary>
        Public Shared Function __ChangeVisible(g As RibbonPageGroup, visible As Boolean, Optional aplicarAHijos As Boolean = True) As Boolean
            Try
                Dim vis As BarItemVisibility
                If visible Then vis = BarItemVisibility.Always Else vis = BarItemVisibility.Never
                If (aplicarAHijos) Then
                    For Each l As BarItemLink In g.ItemLinks
                        If TypeOf l.Item Is BarSubItem Then
                            __ChangeVisibility(l.Item, vis, aplicarAHijos)
                        Else
                            l.Item.Visibility = vis
                        End If
                    Next
                End If
                g.Visible = visible
                Return True
            Catch ex As Exception
                Util.DarAlerta(ex)
                Return False
            End Try
        End Function
        Public Shared Function __Visibility(ver As Boolean) As BarItemVisibility
            If ver Then Return BarItemVisibility.Always Else Return BarItemVisibility.Never
        End Function
#End Region

#Region "MÉTODOS DE BÚSQUEDA"
        ''' <summary>
        ''' Trims caption in place and, when its first character is a dot, removes that dot and
        ''' returns True; callers turn this into BeginGroup, which puts a separator before the link.
        ''' Example: " .Nuevo " becomes ".Nuevo", then "Nuevo" with True, while "Nuevo" gives False.
        ''' Only one dot is removed, so "..X" becomes ".X". Blank input is left as "" and gives
        ''' False.
        ''' </summary>
        Private Shared Function __CaptionEmpiezaPorPunto(ByRef caption As String) As Boolean
            '...recortar
            caption = caption.Trim
            If (String.IsNullOrWhiteSpace(caption)) Then Return False
            '...si empieza por punto, devolver true, y quitar el punto
            If (caption.Substring(0, 1) = ".") Then
                caption = caption.Substring(1)
                Return True
            End If
            Return False
        End Function
        ''' <summary>
        ''' Looks only one level up: f itself if it is an MDI container, else its ParentForm if that
        ''' one is, else Nothing. f must not be Nothing.
        ''' </summary>
        Public Shared Function __FindMdiParentForm(f As System.Windows.Forms.Form) As System.Windows.Forms.Form
            If (f.IsMdiContainer) Then Return f
            If (f.ParentForm IsNot Nothing) Then
                If (f.ParentForm.IsMdiContainer()) Then
                    Return f.ParentForm
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Resolves the host form through __FindForm, then applies the one-level MDI check of the
        ''' Form overload.
        ''' </summary>
        Public Shared Function __FindMdiParentForm(rbm As RibbonBarManager) As System.Windows.Forms.Form
            Dim f = __FindForm(rbm)
            Return __FindMdiParentForm(f)
        End Function
        Public Shared Function __FindMdiParentForm(bm As BarManager) As System.Windows.Forms.Form
            Dim f = __FindForm(bm)
            Return __FindMdiParentForm(f)
        End Function
        ''' <summary>
        ''' Form is a Control here: when it already is a Form it is returned directly. Otherwise
        ''' Control.FindForm returns the containing form, or Nothing when the control is on no form.
        ''' A Nothing manager gives Nothing.
        ''' </summary>
        Public Shared Function __FindForm(rbm As RibbonBarManager) As System.Windows.Forms.Form
            If rbm IsNot Nothing Then
                If (TypeOf rbm.Form Is System.Windows.Forms.Form) Then Return CType(rbm.Form, System.Windows.Forms.Form)
                Return rbm.Form.FindForm
            Else
                Return Nothing
            End If
        End Function
        Public Shared Function __FindForm(bm As BarManager) As System.Windows.Forms.Form
            If bm IsNot Nothing Then
                If (TypeOf bm.Form Is System.Windows.Forms.Form) Then Return CType(bm.Form, System.Windows.Forms.Form)
                Return bm.Form.FindForm
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Compares upper-cased strings against either the page Text or its Name, and the first
        ''' page in collection order wins. A Nothing ribbon gives Nothing; pageTextOrName must not
        ''' be Nothing.
        ''' </summary>
        Public Shared Function __FindRibbonPage(r As DevExpress.XtraBars.Ribbon.RibbonControl, pageTextOrName As String) As RibbonPage
            If (r IsNot Nothing) Then
                For Each p As RibbonPage In r.Pages
                    If (p.Text.ToUpper = pageTextOrName.ToUpper) OrElse (p.Name.ToUpper = pageTextOrName.ToUpper) Then Return p
                Next
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' A new page gets only Text, so later lookups match it by caption, not by Name. A Nothing
        ''' ribbon creates nothing and returns Nothing, so every step after it in the chain also
        ''' yields Nothing.
        ''' </summary>
        Public Shared Function __FindCreateRibbonPage(r As DevExpress.XtraBars.Ribbon.RibbonControl, pageTextOrName As String) As RibbonPage
            If r Is Nothing Then Return Nothing
            Dim p = __FindRibbonPage(r, pageTextOrName)
            If (p Is Nothing) Then
                p = New RibbonPage() With {
                    .Text = pageTextOrName
                }
                r.Pages.Add(p)
            End If
            Return p
        End Function
        Public Shared Function __FindRibbonPageGroup(rp As DevExpress.XtraBars.Ribbon.RibbonPage, groupTextOrName As String) As RibbonPageGroup
            If (rp IsNot Nothing) Then
                For Each p As RibbonPageGroup In rp.Groups
                    If (p.Text.ToUpper = groupTextOrName.ToUpper) OrElse (p.Name.ToUpper = groupTextOrName.ToUpper) Then Return p
                Next
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Mirrors __FindCreateRibbonPage for groups: a new group has only Text set and is appended
        ''' at the end of rp.Groups.
        ''' </summary>
        Public Shared Function __FindCreateRibbonPageGroup(rp As RibbonPage, groupTextOrName As String) As RibbonPageGroup
            If rp Is Nothing Then Return Nothing
            Dim p = __FindRibbonPageGroup(rp, groupTextOrName)
            If (p Is Nothing) Then
                p = New RibbonPageGroup() With {.Text = groupTextOrName}
                rp.Groups.Add(p)
            End If
            Return p
        End Function

        ''' <summary>
        ''' Matches the link Caption or the item Name, ignoring case, and only a BarSubItem counts:
        ''' a plain button with the same caption is skipped and the search goes on. bsi is written
        ''' only on a hit or when links is Nothing; on a miss it keeps what the caller passed. With
        ''' enableAndVisibility the found submenu is enabled and, if set to Never, shown with
        ''' Always; other visibility values stay.
        ''' </summary>
        Public Shared Function __FindBarSubItemLink(links As BarItemLinkCollection, captionOrName As String,
                                                    Optional ByRef bsi As BarSubItem = Nothing,
                                                    Optional enableAndVisibility As Boolean = True) As BarItemLink
            If links Is Nothing Then bsi = Nothing : Return Nothing
            'find
            For Each bil As BarItemLink In links
                If bil.Caption.ToUpper = captionOrName.ToUpper OrElse bil.Item.Name.ToUpper = captionOrName.ToUpper Then
                    If (TypeOf bil.Item Is BarSubItem) Then
                        bsi = bil.Item
                        If (enableAndVisibility) Then
                            If Not (bsi.Enabled) Then bsi.Enabled = True
                            If (bsi.Visibility = BarItemVisibility.Never) Then bsi.Visibility = BarItemVisibility.Always
                        End If
                        Return bil
                    End If
                End If
            Next
            '...bsi no encontrado
            Return Nothing
        End Function
        ''' <summary>
        ''' The leading dot is stripped before searching, so ".Exportar" finds the submenu
        ''' "Exportar". A missing submenu is created only when crearSiNoExiste is True, and only
        ''' created links go into itemLinksGenerados. BeginGroup is written on whichever link is
        ''' returned, so an existing submenu reached without a dot gets BeginGroup reset to False.
        ''' </summary>
        Public Shared Function __FindCreateBarSubItemLink(links As BarItemLinkCollection, captionOrName As String,
                                                       Optional crearSiNoExiste As Boolean = False,
                                                       Optional ByRef bsi As BarSubItem = Nothing,
                                                       Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing,
                                                       Optional enableAndVisibility As Boolean = True) As BarItemLink
            If links Is Nothing Then bsi = Nothing : Return Nothing
            '...si empieza por punto quitar el punto y añadir BeginGroup = True
            Dim beginGroup = __CaptionEmpiezaPorPunto(captionOrName)
            'buscar, si no encontrar, crear
            Dim il = __FindBarSubItemLink(links, captionOrName, bsi, enableAndVisibility)
            If (il Is Nothing AndAlso crearSiNoExiste) Then
                il = __CreateBarSubItemLink(links, captionOrName, bsi, itemLinksGenerados)
            End If
            'propiedades comunes...
            If (il IsNot Nothing) Then
                il.BeginGroup = beginGroup
            End If
            Return il
        End Function

        ''' <summary>
        ''' Always adds a fresh BarSubItem without checking for duplicates; the find-or-create path
        ''' searches before calling it. The new item comes back through bsi.
        ''' </summary>
        Public Shared Function __CreateBarSubItemLink(links As BarItemLinkCollection, caption As String,
                                                      Optional ByRef bsi As BarSubItem = Nothing,
                                                      Optional itemLinksGenerados As List(Of BarItemLink) = Nothing) As BarItemLink
            bsi = New BarSubItem With {.Caption = caption}
            '...añadir
            Dim il = links.Add(bsi)
            If (itemLinksGenerados IsNot Nothing) Then itemLinksGenerados.Add(il)
            Return il
        End Function

        ''' <summary>
        ''' Turns each separator-delimited segment of caption into a nested submenu, descending from
        ''' linksPadre into each submenu's ItemLinks, and returns the collection where the final
        ''' item belongs. caption is ByRef, so the text left after the loop reaches the caller as
        ''' the item's own caption. Submenus are found or created with enabling and re-showing on.
        ''' </summary>
        Public Shared Function __FindCreateMenus(linksPadre As BarItemLinkCollection,
                                      ByRef caption As String,
                                      Optional separadorSubMenus As String = "~",
                                      Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing) As BarItemLinkCollection
            'verificar
            If linksPadre Is Nothing Then Return Nothing
            ' InStr with an empty search string returns 1, so an empty separator would keep the
            ' loop running; a longer marker is used instead, so ordinary captions are not split.
            If (separadorSubMenus = "") Then separadorSubMenus = "~XXX~"
            '...crear los menús si no existen...
            While (InStr(caption, separadorSubMenus) > 0)
                ' The loop ends only once caption no longer contains the separator, so it relies
                ' on VCad shortening caption with each segment it returns. A blank segment, as
                ' between two adjacent separators, creates no menu.
                Dim captionMenu As String = EVROLIN.Datos.VCad(caption, separadorSubMenus)
                If String.IsNullOrWhiteSpace(captionMenu) Then

                ElseIf captionMenu <> "" Then
                    Dim bsi As BarSubItem = Nothing
                    Dim ilMenu = __FindCreateBarSubItemLink(linksPadre, captionMenu, True, bsi,
                                                            itemLinksGenerados, True)
                    ' This method has no handler, so the exception reaches the caller instead of
                    ' the item landing at the current level.
                    If (ilMenu Is Nothing) OrElse (bsi Is Nothing) Then Throw New Exception("Error creando menú: " + captionMenu)
                    linksPadre = bsi.ItemLinks
                End If
            End While
            Return linksPadre
        End Function


        ''' <summary>
        ''' padre decides where to search. A Bar, BarSubItem or RibbonPageGroup is searched through
        ''' its own links, and a manager is searched bar by bar through recursion, returning the
        ''' first hit. Only direct links are checked, so buttons inside submenus are not found.
        ''' Matching uses the item's Name or Caption, not the link caption. Any other padre,
        ''' including Nothing, ends in the catch with an alert and Nothing.
        ''' </summary>
        Public Shared Function __FindBarButtonItem(padre As Object, itemCaptionOrName As String) As BarButtonItem
            Try
                itemCaptionOrName = itemCaptionOrName.ToUpper()
                Dim links As BarItemLinkCollection
                If (TypeOf padre Is Bar) Then
                    links = CType(padre, Bar).ItemLinks
                ElseIf (TypeOf padre Is BarSubItem) Then
                    links = CType(padre, BarSubItem).ItemLinks
                ElseIf (TypeOf padre Is RibbonPageGroup) Then
                    links = CType(padre, RibbonPageGroup).ItemLinks
                ElseIf (TypeOf padre Is RibbonBarManager) Then
                    Dim rbm = CType(padre, RibbonBarManager)
                    ' Only the Bars collection is searched; buttons in ribbon page groups are
                    ' reached by passing the group as padre.
                    For Each b As Bar In rbm.Bars
                        Dim bbi = __FindBarButtonItem(b, itemCaptionOrName)
                        If (bbi IsNot Nothing) Then Return bbi
                    Next
                    Return Nothing
                ElseIf (TypeOf padre Is BarManager) Then
                    Dim bm = CType(padre, BarManager)
                    For Each b As Bar In bm.Bars
                        Dim bbi = __FindBarButtonItem(b, itemCaptionOrName)
                        If (bbi IsNot Nothing) Then Return bbi
                    Next
                    Return Nothing
                Else
                    Throw New Exception("Control padre incorrecto:" + padre.ToString())
                End If
                For i = 0 To links.Count - 1
                    Dim l = links.Item(i)
                    If (TypeOf l.Item Is BarButtonItem) Then
                        If (l.Item.Name.ToUpper = itemCaptionOrName OrElse l.Item.Caption.ToUpper = itemCaptionOrName) Then
                            Return l.Item
                        End If
                    End If
                    l = Nothing
                Next
                Return Nothing
            Catch ex As Exception
                Util.DarAlerta(ex)
                Return Nothing
            End Try
        End Function
#End Region

#Region "MÉTODOS DE CREACIÓN DE ELEMENTOS"
        ''' <summary>
        ''' English is chosen when the UI is English or the Spanish caption is blank. Example: ES
        ''' "Guardar", EN "Save" gives "Guardar" in Spanish and "Save" in English; with ES "" it
        ''' gives "Save" in both. The result is still blank when the chosen field is.
        ''' </summary>
        Private Shared Function __DimeCaption(d As BBI_Def) As String
            If (EVROLIN.Sistema.Idioma.EsIngles OrElse String.IsNullOrWhiteSpace(d.Caption_ES)) Then
                Return d.Caption_EN
            Else
                Return d.Caption_ES
            End If
        End Function
        ''' <summary>
        ''' Builds one unattached button. The image comes from the first source that is set: an
        ''' SvgImage object, then an image key resolved by __Imagenes in the "{Images}" folder, then
        ''' Glyph and LargeGlyph. VB compares Nothing equal to "", so an unset key falls through to
        ''' the glyphs. Id 0 and an empty Name keep the item defaults, and PaintStyle is always
        ''' copied.
        ''' </summary>
        Public Shared Function __CreateBarButtonItem(d As BBI_Def) As BarButtonItem
            Dim c = __DimeCaption(d)
            Dim bbi = New BarButtonItem() With {
                .Caption = c,
                .Tag = d.Tag
            }
            With bbi
                If d.ItemClick IsNot Nothing Then AddHandler .ItemClick, d.ItemClick

                If (d.SvgImage Is Nothing) Then
                    If (d.ImagenSvg <> "") Then
                        __Imagenes.__ColocarImagenSvg(bbi, d.ImagenSvg, Nothing, "{Images}")
                    Else
                        If (d.Glyph IsNot Nothing) Then .Glyph = d.Glyph
                        If (d.LargeGlyph IsNot Nothing) Then .LargeGlyph = d.LargeGlyph
                    End If
                Else
                    .ImageOptions.SvgImage = d.SvgImage
                End If

                If (d.Id <> 0) Then .Id = d.Id
                If (d.Name <> "") Then .Name = d.Name
                .PaintStyle = d.PaintStyle

                If (d.ToolTip <> "") Then
                    .SuperTip = __Utils.__SuperToolTip.__Nuevo(d.ToolTip)
                End If
            End With
            Return bbi
        End Function
        ''' <summary>
        ''' caption goes only into Caption_ES, and __DimeCaption decides what is shown; glyphs,
        ''' SvgImage and PaintStyle stay at their defaults.
        ''' </summary>
        Public Shared Function __CreateBarButtonItem(caption As String, itemClick As ItemClickEventHandler,
                                                    Optional imagenSvg As String = "", Optional tag As Object = Nothing,
                                                    Optional id As Integer = 0, Optional name As String = "", Optional toolTip As String = "") As BarButtonItem
            Return __CreateBarButtonItem(New BBI_Def With {
                                         .Caption_ES = caption,
                                         .ItemClick = itemClick,
                                         .Tag = tag,
                                         .Name = name,
                                         .Id = id,
                                         .ImagenSvg = imagenSvg,
                                         .ToolTip = toolTip
                                         })
        End Function

        ''' <summary>
        ''' Entry point of the chain from a whole ribbon. The page is found or created, then the
        ''' page overload handles the group, the group overload builds the submenu path, and the
        ''' links overloads add the button. bbi and itemLinksGenerados are passed ByRef all the way
        ''' down, so the caller gets the new button, and the list receives the new links.
        ''' </summary>
        Public Shared Function __CreateBarButtonItemLink(r As DevExpress.XtraBars.Ribbon.RibbonControl, pagina As String,
                                                          grupo As String, caption As String, itemClick As ItemClickEventHandler,
                                                 Optional imagenSvg As String = "", Optional tag As Object = Nothing,
                                                 Optional separadorSubMenus As String = "~",
                                                 Optional toolTip As String = "",
                                                 Optional ByRef bbi As BarButtonItem = Nothing,
                                                 Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing
                                                 ) As BarItemLink
            Dim p = __FindCreateRibbonPage(r, pagina)
            Return __CreateBarButtonItemLink(p, grupo, caption, itemClick, imagenSvg, tag, separadorSubMenus,
                                             toolTip, bbi, itemLinksGenerados)
        End Function
        Public Shared Function __CreateBarButtonItemLink(p As DevExpress.XtraBars.Ribbon.RibbonPage,
                                                          grupo As String, caption As String, itemClick As ItemClickEventHandler,
                                                 Optional imagenSvg As String = "", Optional tag As Object = Nothing,
                                                 Optional separadorSubMenus As String = "~",
                                                 Optional toolTip As String = "",
                                                 Optional ByRef bbi As BarButtonItem = Nothing,
                                                 Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing
                                                 ) As BarItemLink
            Dim g = __FindCreateRibbonPageGroup(p, grupo)
            Return __CreateBarButtonItemLink(g, caption, itemClick, imagenSvg, tag, separadorSubMenus,
                                             toolTip, bbi, itemLinksGenerados)
        End Function

        ''' <summary>
        ''' caption is a ByVal copy but goes ByRef into __FindCreateMenus, so the links overload
        ''' receives only what remains after the submenu segments. The overloads below run
        ''' __FindCreateMenus again. The first pass only ends once no separator remains, so those
        ''' later passes add nothing.
        ''' </summary>
        Public Shared Function __CreateBarButtonItemLink(g As RibbonPageGroup,
                                                          caption As String, itemClick As ItemClickEventHandler,
                                                 Optional imagenSvg As String = "", Optional tag As Object = Nothing,
                                                 Optional separadorSubMenus As String = "~",
                                                 Optional toolTip As String = "",
                                                 Optional ByRef bbi As BarButtonItem = Nothing,
                                                 Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing
                                                 ) As BarItemLink
            If g Is Nothing Then Return Nothing
            '...SubItems
            Dim links = __FindCreateMenus(g.ItemLinks, caption, separadorSubMenus, itemLinksGenerados)
            '...crear barbuttonitemlink
            Return __CreateBarButtonItemLink(links, caption, itemClick, imagenSvg, tag, separadorSubMenus,
                                             toolTip, bbi, itemLinksGenerados)
        End Function

        ''' <summary>
        ''' Same flow as the group overload, rooted at an existing submenu whose ItemLinks is read
        ''' through the BarCustomContainerItem base type; here and in the Bar overload imagenSvg has
        ''' no default.
        ''' </summary>
        Public Shared Function __CreateBarButtonItemLink(bsi As BarSubItem, caption As String, itemClick As ItemClickEventHandler,
                                               imagenSvg As String, Optional tag As Object = Nothing,
                                               Optional separadorSubMenus As String = "~", Optional toolTip As String = "",
                                               Optional ByRef bbi As BarButtonItem = Nothing,
                                               Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing) As BarItemLink
            'create
            If bsi Is Nothing Then Return Nothing
            Dim rbicsi As BarCustomContainerItem : rbicsi = bsi
            'create menus...   
            Dim links = __FindCreateMenus(rbicsi.ItemLinks, caption, separadorSubMenus, itemLinksGenerados)
            'create buttons...
            Return __CreateBarButtonItemLink(links, caption, itemClick, imagenSvg, tag, separadorSubMenus,
                                             toolTip, bbi, itemLinksGenerados)
        End Function
        Public Shared Function __CreateBarButtonItemLink(b As Bar, caption As String, itemClick As ItemClickEventHandler,
                                               imagenSvg As String, Optional tag As Object = Nothing,
                                               Optional separadorSubMenus As String = "~", Optional toolTip As String = "",
                                               Optional ByRef bbi As BarButtonItem = Nothing,
                                               Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing) As BarItemLink
            'create
            If b Is Nothing Then Return Nothing
            'create menus...   
            Dim links = __FindCreateMenus(b.ItemLinks, caption, separadorSubMenus, itemLinksGenerados)
            'create buttons...
            Return __CreateBarButtonItemLink(links, caption, itemClick, imagenSvg, tag, separadorSubMenus,
                                             toolTip, bbi, itemLinksGenerados)
        End Function


        ''' <summary>
        ''' Packs the loose arguments into a BBI_Def with the caption in Caption_ES and forwards to
        ''' the definition overload.
        ''' </summary>
        Public Shared Function __CreateBarButtonItemLink(links As BarItemLinkCollection,
                                                         caption As String, itemClick As ItemClickEventHandler,
                                                         Optional imagenSvg As String = "", Optional tag As Object = Nothing,
                                                         Optional separadorSubMenus As String = "~", Optional toolTip As String = "",
                                                         Optional ByRef bbi As BarButtonItem = Nothing,
                                                         Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing) As BarItemLink
            Dim d = New BBI_Def() With {
                .Caption_ES = caption,
                .ItemClick = itemClick,
                .Tag = tag,
                .ImagenSvg = imagenSvg,
                .ToolTip = toolTip
            }
            Return __CreateBarButtonItemLink(links, d, separadorSubMenus, bbi, itemLinksGenerados)
        End Function

        ''' <summary>
        ''' Final step of every chain. A blank caption from __DimeCaption or a Nothing collection
        ''' gives Nothing and adds nothing. After the submenu segments are consumed, a leading dot
        ''' on the rest sets BeginGroup. Example: ".Salir" without separators adds a button "Salir"
        ''' whose link begins a group. d is a Structure passed ByVal, so the caption edits never
        ''' reach the caller's copy.
        ''' </summary>
        Public Shared Function __CreateBarButtonItemLink(links As BarItemLinkCollection, d As BBI_Def,
                                                         Optional separadorSubMenus As String = "~",
                                                         Optional ByRef bbi As BarButtonItem = Nothing,
                                                         Optional ByRef itemLinksGenerados As List(Of BarItemLink) = Nothing) As BarItemLink
            'verificaciones
            Dim caption = __DimeCaption(d)
            If (String.IsNullOrWhiteSpace(caption)) OrElse (links Is Nothing) Then Return Nothing
            'SubItems
            links = __FindCreateMenus(links, caption, separadorSubMenus, itemLinksGenerados)
            'BeginGroup
            Dim beginGroup = __CaptionEmpiezaPorPunto(caption)
            ' With a non-English UI and a blank Caption_ES the caption came from Caption_EN;
            ' storing it in Caption_ES makes that the field __DimeCaption reads next, so the
            ' stripped text is shown.
            If (EVROLIN.Sistema.Idioma.EsIngles) Then d.Caption_EN = caption Else d.Caption_ES = caption
            'create
            bbi = __CreateBarButtonItem(d)
            Dim bil = links.Add(bbi)
            bil.BeginGroup = beginGroup
            '...add to generated links
            If (itemLinksGenerados IsNot Nothing) Then itemLinksGenerados.Add(bil)
            Return bil
        End Function
#End Region

#Region "RibbonClass"
        ''' <summary>
        ''' Wraps one bar manager together with a submenu separator and the list of links it
        ''' generates, so everything added through it can be removed with BorrarItemsGenerados.
        ''' Either constructor leaves the other manager Nothing; R and the page lookups work only
        ''' with the RibbonBarManager.
        ''' </summary>
        Public Class __Ribbon
            ''' <summary>
            ''' Raised by CreateBarButtonItem after each button is built and before its link is
            ''' added to a collection.
            ''' </summary>
            Public Event BBI_Creado(bbi As BarButtonItem)
            ''' <summary>
            ''' Takes the place of the per-call separator parameter of the shared methods; the links
            ''' overload of CreateBarButtonItemLink reads it at each call.
            ''' </summary>
            Public Property SeparadorSubmenus As String
            Private _bm As BarManager
            Private _rbm As RibbonBarManager
            ''' <summary>
            ''' Receives every submenu link created by __FindCreateMenus and every button link added
            ''' through this instance.
            ''' </summary>
            Private _BarItemLinksGenerados As List(Of BarItemLink)
            ReadOnly Property BM As BarManager
                Get
                    Return _bm
                End Get
            End Property
            ReadOnly Property RBM As RibbonBarManager
                Get
                    Return _rbm
                End Get
            End Property
            ''' <summary>
            ''' Nothing when built on a plain BarManager, so FindCreateRibbonPage and the page-text
            ''' overloads then return Nothing.
            ''' </summary>
            ReadOnly Property R As RibbonControl
                Get
                    If (_rbm Is Nothing) Then Return Nothing Else Return _rbm.Ribbon
                End Get
            End Property
            ReadOnly Property Items As BarItems
                Get
                    If RBM IsNot Nothing Then Return RBM.Items
                    If BM IsNot Nothing Then Return BM.Items
                    Return Nothing
                End Get
            End Property
            ReadOnly Property BarItemLinksGenerados As List(Of BarItemLink)
                Get
                    Return _BarItemLinksGenerados
                End Get
            End Property

            Public Sub New(rbm_ As RibbonBarManager, Optional separadorSubmenus_ As String = "~")
                _rbm = rbm_
                _BarItemLinksGenerados = New List(Of BarItemLink)
                SeparadorSubmenus = separadorSubmenus_
            End Sub
            Public Sub New(bm_ As BarManager, Optional separadorSubmenus_ As String = "~")
                _bm = bm_
                _BarItemLinksGenerados = New List(Of BarItemLink)
                SeparadorSubmenus = separadorSubmenus_
            End Sub
            Public Function FindRibbonPage(textPagina As String) As RibbonPage
                Return __FindRibbonPage(R, textPagina)
            End Function
            Public Function FindCreateRibbonPage(textPagina As String) As RibbonPage
                Return __FindCreateRibbonPage(R, textPagina)
            End Function
            Public Function FindRibbonPageGroup(rp As RibbonPage, textGrupo As String) As RibbonPageGroup
                Return __FindRibbonPageGroup(rp, textGrupo)
            End Function
            Public Function FindCreateRibbonPageGroup(rp As RibbonPage, textGrupo As String) As RibbonPageGroup
                Return __FindCreateRibbonPageGroup(rp, textGrupo)
            End Function
            Public Function CreateBarButtonItemLink(pagina As String, grupo As String, caption As String,
                                                    itemClick As ItemClickEventHandler,
                                                    Optional imagenSvg As String = "",
                                                    Optional tag As Object = Nothing,
                                                    Optional toolTip As String = "",
                                                    Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Dim d = New BBI_Def() With {
                    .Caption_ES = caption,
                    .ItemClick = itemClick,
                    .ImagenSvg = imagenSvg,
                    .Tag = tag,
                    .ToolTip = toolTip
                    }
                Return CreateBarButtonItemLink(pagina, grupo, d, bbi)
            End Function
            Public Function CreateBarButtonItemLink(pagina As String, grupo As String, d As BBI_Def,
                                                    Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Dim p = FindCreateRibbonPage(pagina)
                If (p Is Nothing) Then Return Nothing
                Return CreateBarButtonItemLink(p, grupo, d, bbi)
            End Function
            Public Function CreateBarButtonItemLink(p As RibbonPage, grupo As String, caption As String,
                                                   itemClick As ItemClickEventHandler,
                                                   Optional imagenSvg As String = "",
                                                   Optional tag As Object = Nothing,
                                                   Optional toolTip As String = "",
                                                   Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Dim d = New BBI_Def() With {
                    .Caption_ES = caption,
                    .ItemClick = itemClick,
                    .ImagenSvg = imagenSvg,
                    .Tag = tag,
                    .ToolTip = toolTip
                    }
                Return CreateBarButtonItemLink(p, grupo, d, bbi)
            End Function
            ''' <summary>
            ''' Goes through the links overload, so this instance's separator and generated list
            ''' apply.
            ''' </summary>
            Public Function CreateBarButtonItemLink(p As RibbonPage, grupo As String, d As BBI_Def,
                                                    Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Dim g = FindCreateRibbonPageGroup(p, grupo)
                If (g Is Nothing) Then Return Nothing
                Return CreateBarButtonItemLink(g.ItemLinks, d, bbi)
            End Function
            ''' <summary>
            ''' g must not be Nothing, as g.ItemLinks is read without a check; the same holds for
            ''' bsi in the submenu overloads.
            ''' </summary>
            Public Function CreateBarButtonItemLink(g As RibbonPageGroup, caption As String,
                                                    itemClick As ItemClickEventHandler,
                                                    Optional imagenSvg As String = "", Optional tag As Object = Nothing,
                                                    Optional toolTip As String = "",
                                                    Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Dim d = New BBI_Def() With {
                .Caption_ES = caption,
                .ItemClick = itemClick,
                .ImagenSvg = imagenSvg,
                .Tag = tag,
                .ToolTip = toolTip
                }
                Return CreateBarButtonItemLink(g.ItemLinks, d, bbi)
            End Function
            Public Function CreateBarButtonItemLink(g As RibbonPageGroup, d As BBI_Def,
                                                    Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Return CreateBarButtonItemLink(g.ItemLinks, d, bbi)
            End Function
            Public Function CreateBarButtonItemLink(bsi As BarSubItem, caption As String, itemClick As ItemClickEventHandler,
                               imagenSvg As String, Optional tag As Object = Nothing, Optional toolTip As String = "",
                               Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Dim d = New BBI_Def() With {
                    .Caption_ES = caption,
                    .ItemClick = itemClick,
                    .ImagenSvg = imagenSvg,
                    .Tag = tag,
                    .ToolTip = toolTip
                    }
                Return CreateBarButtonItemLink(bsi, d, bbi)
            End Function
            Public Function CreateBarButtonItemLink(bsi As BarSubItem, d As BBI_Def,
                                                    Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                Return CreateBarButtonItemLink(bsi.ItemLinks, d, bbi)
            End Function
            ''' <summary>
            ''' Same steps as the shared definition overload, using this instance's separator and
            ''' list. The button is built through CreateBarButtonItem, so BBI_Creado fires before
            ''' the link is added.
            ''' </summary>
            Public Function CreateBarButtonItemLink(links As BarItemLinkCollection, d As BBI_Def,
                                 Optional ByRef bbi As BarButtonItem = Nothing) As BarItemLink
                'verificaciones
                Dim caption = __DimeCaption(d)
                If (String.IsNullOrWhiteSpace(caption)) OrElse (links Is Nothing) Then Return Nothing
                'SubItems
                links = __FindCreateMenus(links, caption, SeparadorSubmenus, BarItemLinksGenerados)
                'BeginGroup
                Dim beginGroup = __CaptionEmpiezaPorPunto(caption)
                If (EVROLIN.Sistema.Idioma.EsIngles) Then d.Caption_EN = caption Else d.Caption_ES = caption
                'create
                bbi = CreateBarButtonItem(d)
                Dim bil = links.Add(bbi)
                bil.BeginGroup = beginGroup
                '...add to generated links
                If (BarItemLinksGenerados IsNot Nothing) Then BarItemLinksGenerados.Add(bil)
                Return bil
            End Function
            ''' <summary>
            ''' Glyph and LargeGlyph are used only when imagenSvg is empty, since an image key takes
            ''' precedence in __CreateBarButtonItem.
            ''' </summary>
            Public Function CreateBarButtonItem(caption As String, itemClick As ItemClickEventHandler,
                   Optional imagenSvg As String = "", Optional tag As Object = Nothing,
                   Optional id As Integer = 0, Optional name As String = "", Optional caption_EN As String = "",
                   Optional glyph As System.Drawing.Image = Nothing, Optional largeGlyph As System.Drawing.Image = Nothing,
                   Optional toolTip As String = "") As BarButtonItem
                Dim d = New BBI_Def() With {
                    .Caption_ES = caption,
                    .Caption_EN = caption_EN,
                    .ItemClick = itemClick,
                    .ImagenSvg = imagenSvg,
                    .Tag = tag,
                    .Id = id,
                    .Name = name,
                    .Glyph = glyph,
                    .LargeGlyph = largeGlyph,
                    .ToolTip = toolTip
                }
                Return CreateBarButtonItem(d)
            End Function
            Public Function CreateBarButtonItem(d As BBI_Def) As BarButtonItem
                Dim bbi = __CreateBarButtonItem(d)
                If (bbi IsNot Nothing) Then RaiseEvent BBI_Creado(bbi)
                Return bbi
            End Function
            Public Function BorrarItemsGenerados() As Boolean
                Return BorrarItemsGenerados(Items)
            End Function
            ''' <summary>
            ''' Walks from the end so RemoveAt never shifts an entry not yet visited. Each recorded
            ''' link's item is removed from bis, then its entry is dropped. An empty list returns
            ''' True at once. A Nothing bis returns False and leaves the list as it is.
            ''' </summary>
            Private Function BorrarItemsGenerados(bis As BarItems) As Boolean
                If (BarItemLinksGenerados Is Nothing) OrElse (BarItemLinksGenerados.Count = 0) Then Return True
                If (bis IsNot Nothing) Then
                    For i = BarItemLinksGenerados.Count - 1 To 0 Step -1
                        bis.Remove(BarItemLinksGenerados(i).Item)
                        BarItemLinksGenerados.RemoveAt(i)
                    Next
                    Return True
                Else
                    Return False
                End If
            End Function
            Public Function BorrarItem(bi As BarItem) As Boolean
                Return BorrarItem(Items, bi)
            End Function
            ''' <summary>
            ''' Only the last matching entry is dropped and its item removed from bis. An item never
            ''' recorded is removed from bis directly. The result is always True.
            ''' </summary>
            Public Function BorrarItem(bis As BarItems, bi As BarItem) As Boolean
                '...buscar Item en la colección de BarItemLinksGenerados
                For i = BarItemLinksGenerados.Count - 1 To 0 Step -1
                    If (BarItemLinksGenerados(i).Item Is bi) Then
                        bis.Remove(BarItemLinksGenerados(i).Item)
                        BarItemLinksGenerados.RemoveAt(i)
                        Return True
                    End If
                Next
                '...borrar...
                bis.Remove(bi)
                Return True
            End Function
        End Class
#End Region

#Region "BBI_Def"
        ''' <summary>
        ''' Value type describing one button. SvgImage wins over the ImagenSvg key, which wins over
        ''' Glyph and LargeGlyph. Id 0 and an empty Name leave the item defaults, and ItemClick,
        ''' when set, is attached as the click handler.
        ''' </summary>
        Public Structure BBI_Def
            Public Id As Integer
            Public Name As String
            Public Caption_ES, Caption_EN As String
            Public ItemClick As ItemClickEventHandler
            Public Tag As Object
            Public SvgImage As SvgImage
            Public ImagenSvg As String
            Public Glyph, LargeGlyph As System.Drawing.Image
            Public PaintStyle As BarItemPaintStyle
            Public ToolTip As String
        End Structure
#End Region


    End Class
End Class
