''' <summary>
''' Finds SVG icon files by name in a folder tree, turns them into DevExpress SvgImage objects or
''' rasterized bitmaps, and assigns them to DevExpress and WinForms controls. A name comes either
''' from a ClavesSvgStr member, whose name minus any trailing underscore becomes the file name, or
''' from a free string. The folder defaults to an Images folder under the application directory
''' whenever the placeholder "{Images}" or an empty string is given. The shared members starting
''' with a double underscore read from disk on every call, while the instance members go through
''' DimeImagenSvg, which caches images by name in an SvgImageCollection rooted at CarpetaSvg. Most
''' assignment methods report failure as False, but a missing folder makes Directory.GetFiles throw,
''' and only the overloads wrapped in a Try turn that into False or Nothing.
''' </summary>
Public Class __Imagenes

    ''' <summary>
    ''' Each member names an SVG file: __ClaveStrImagenSvg uses the member name after dropping one
    ''' trailing underscore, so No_ looks for No.svg and Exit_ for Exit.svg, while inner underscores
    ''' stay, so Add_Gray looks for Add_Gray.svg. The trailing underscore lets names that clash with
    ''' Visual Basic keywords be members. Renaming a member changes which file is searched for and
    ''' which cache key is used.
    ''' </summary>
    Public Enum ClavesSvgStr
        Yes
        No_
        Refresh
        Add
        Add_Gray
        Remove
        Remove_Gray
        Delete
        Ok
        Cancel
        Undo
        Redo
        Close
        Encrypt
        Start
        TakePicture
        Exit_
        Deny
        Clone
        Sort
        Highlight
        Select_
        SelectAll
        RotateClockwise
        RotateCounterClockwise
        Rotate_Left90
        Rotate_Right90
        Compare
        Send
        Collapse
        Add_Active
        Add_Inactive
        Edit_Active
        Edit_Inactive
        Close_Active
        Close_Inactive
        Accept
        Reject
        Maximize
        Minimize
        Edit
        Edit_Gray
        EditDoc
        EditComment
        Find
        Copy
        Cut
        Paste
        Insert
        Lock
        Unlock
        ExportFile
        Export
        Import
        Process
        Properties
        Show
        Hide

        Run
        Setup
        Setup_Blue
        ToolBox
        Validate
        ValidateTask
        Download
        Upload
        ExpandCollapse

        Sum
        Count
        Max
        Min
        Average
        Plus
        Function_
        Multiplication
        Division
        Parentheses
        Percent
        NotEqual
        Not_
        Or_
        Less
        LessEqual
        And_
        Grater
        GreaterEqual
        Minus
        Equal

        CirclePlus
        CircleMinus
        Fraction
        Calculator
        CalculationOptions

        InProgress
        Completed
        Info
        Help
        Support
        Warning
        Error_
        SecurityNotice

        Link
        Hyperlink


        New_
        AddFile
        Open
        Save
        SaveAndClose
        SaveAll
        Docs
        Pages
        Print
        Preview
        PageSetup
        Panes


        CsvDoc
        PdfDoc
        XlsxDoc
        XlsDoc
        TxtDoc
        RtfDoc
        DocxDoc
        ImgDoc
        HtmlDoc
        XmlDoc
        DocProperties
        Header
        Footer
        DocOk
        BookMark
        ProtectDoc

        Attachments
        Approved

        Detail
        ShowDetail
        HideDetail
        DataPanel

        CustomizeGrid
        Grid
        LineSpacing
        Tooltip
        List
        Table
        Pivot
        ColumnHeaders
        EditTable

        Cards
        ListView
        GanttView
        ItemView
        HtmlView
        CodeView
        Script

        Arrange
        KPI
        Note

        LayoutOptions
        Database
        Field
        Filter
        EditFilter
        Report

        DataSource
        UpdateData
        ConnectionFailed
        FieldList
        GroupAndSort
        AddDataSource
        EditDataSource
        DeleteDataSource
        DataSourceContainer
        DbConnection

        ClearFilter
        ArrowDown
        ArrowUp
        Blue_ArrowUp
        Blue_ArrowDown
        Gray_ArrowUp
        Gray_ArrowDown
        Gray_ArrowLeft
        Gray_ArrowRight
        Black_ArrowDown
        Black_ArrowLeft
        Black_ArrowRight
        GreenCircle_ArrowLeft
        GreenCircle_ArrowRight
        GreenCircle_ArrowDown
        GreenCircle_ArrowUp
        BlueCircle_ArrowRight
        BlueCircle_ArrowLeft

        ForwardObject
        Forward
        ForwardDisabled
        Backward
        BackwardDisabled
        ShowFirst
        ShowPrev
        ShowNext
        ShowLast
        ArrowRight
        BW_ArrowRight
        BW_ArrowLeft
        BW_ArrowUp
        BW_ArrowDown

        Next_Item
        Prev_Item
        Next_Thin
        Prev_Thin
        ComboBoxArrow

        Group
        Financial

        Diagram
        CarpetaToro
        Comment
        Hand

        Product
        Box
        Barcode
        BarcodeText
        NewLabel
        Label
        Labelx2
        Labels
        Home
        Price
        PriceItem
        Discount
        Buy
        Shapes
        Category
        Tree

        Pin
        Order
        Circle_Yellow
        Circle_Black
        RulerHorizontal
        RulerVertical
        TextBox
        Tablet
        Mobile
        Computer
        Truck
        Opportunity
        Shippment
        Sales
        SalesAnalysis
        OrderDetail

        Payment
        Chronometer

        NewOrder
        NewProduct
        NewCustomer
        NewEmployee
        Mr
        Mrs
        Miss
        Doctor
        Meeting

        Navigation
        MapPin_Red
        MapPin_Blue
        Objects
        Mail
        Phone
        Message
        AnalysisReport
        Welcome

        Award
        Car
        SalesDoc
        Customers
        CostAnalysis
        Card
        BuyNow

        AssignTask
        OrganizationChart
        Currency
        Skull
        StateMachine
        SalesDollar
        Scheduler
        Quote
        EmployeePosition
        OrderItem
        Organization
        Notifications
        Invoice
        Contact
        Contract
        GreenLed
        Layer

        Assistance

        Lock2
        Unlock2

        Fingerprint
        Rules
        Role
        Bug

        PersonalId
        Security
        Key
        Key_BW
        Id
        Guid

        String_
        Integer_
        Float
        Parameter
        Range
        DateType
        Bool
        Array
        Flow
        Image

        Weight
        Scale

        Tasks
        Window
        Reminder
        Private_

        Play
        Stop_
        Record
        Audio
        Video
        Camera

        Clock
        Time

        Date_
        Date_BW
        Calendar
        Timeline

        Pie
        HorizontalBars
        VerticalBars
        Line

        Gauge
        GaugeHalf
        ChartDesigner

        LinesChart
        Bubbles
        Sparkline
        Connector
        CurvedConnector
        TreeMap
        Gantt

        ColorPalette
        ColorPaletteCircle
        Palette
        BestFit

        Symbol
        Fit
        Colors
        Zoom
        ZoomAll
        ZoomIn
        ZoomOut
        Zoom100percent

        User
        Users
        UserKey
        UserInformation
        Boss

        Like_
        Unlike
        Star

        Heart
        RedFlag
        BlackFlag
        GreenFlag
        Signature
        Pointer

        Sad
        Walking
        ThankYou

        Department
        RightTriangle
        Ellipse
        Rectangle
        Hexagon
    End Enum

    ''' <summary>
    ''' Default root for every lookup: the Images subfolder of the folder holding the running
    ''' executable. It is substituted wherever a folder argument is empty or the "{Images}"
    ''' placeholder, and its existence is not checked here.
    ''' </summary>
    Public Shared Function __CarpetaSvgPorDefecto() As String
        Return My.Application.Info.DirectoryPath + "\Images"
    End Function

#Region "__métodos estáticos"

    ''' <summary>
    ''' Turns an enum member into the name used both for the file search and as the cache key, e.g.
    ''' Select_ becomes "Select" and SelectAll stays "SelectAll". Enum ToString never yields an
    ''' empty string, so reading the last character does not fail.
    ''' </summary>
    Private Shared Function __ClaveStrImagenSvg(claveStr As ClavesSvgStr) As String
        Dim c As String = claveStr.ToString
        If c.Substring(c.Length - 1) = "_" Then
            c = c.Substring(0, c.Length - 1)
        End If
        Return c
    End Function

    ''' <summary>
    ''' Devuelve la ruta completa de un Archivo que contenga la Clave en el nombre del archivo, sin importar mayusculas/minusculas ni la extension del archivo, en esta misma carpeta buscará un archivo que se llamará c.Svg o c
    ''' </summary>
    ''' <param name="claveSvgStr">El valor de la imagen buscado </param>
    ''' <param name="carpeta">La dirrectorio donde se realiza la busqueda, se busca en todos los subdirectorios</param>
    ''' <returns>El nombre del archivo </returns>
    Public Shared Function __DimeArchivoEnCarpeta(claveSvgStr As ClavesSvgStr, Optional carpeta As String = "{Images}") As String
        ' Converts the member to its file name and delegates to the string overload, so both share
        ' the same folder defaulting and extension rules.
        Return __DimeArchivoEnCarpeta(__ClaveStrImagenSvg(claveSvgStr), carpeta)
    End Function

    ''' <summary>
    ''' Devuelve la ruta completa de un Archivo que contenga la Clave en el nombre del archivo, sin importar mayusculas/minusculas ni la extension del archivo, en esta misma carpeta buscará un archivo que se llamará c.Svg o c
    ''' </summary>
    ''' <param name="nombreArchivo">El valor de la imagen buscado </param>
    ''' <param name="carpeta">La dirrectorio donde se realiza la busqueda, se busca en todos los subdirectorios</param>
    ''' <returns>El nombre del archivo </returns>
    Public Shared Function __DimeArchivoEnCarpeta(nombreArchivo As String, Optional carpeta As String = "{Images}") As String
        ' A blank or null name returns "" before any disk access.
        If String.IsNullOrWhiteSpace(nombreArchivo) Then
            Return ""
        End If
        ' The placeholder and the empty string both mean the default Images folder; any other
        ' value is used as given, relative or absolute.
        If carpeta = "" OrElse carpeta = "{Images}" Then
            carpeta = __CarpetaSvgPorDefecto()
        End If
        ' Appends .svg unless the trimmed name is longer than four characters and already ends in
        ' .svg in any letter case: "Save" becomes "Save.svg", "save.SVG" stays as is, and
        ' "Logo.png" becomes "Logo.png.svg".
        Dim sinExtension As Boolean = False
        Dim d As String = nombreArchivo.Trim
        Dim i As Integer = d.Length
        If i > 4 Then
            If d.Substring(i - 4).ToUpper = ".SVG" Then
                sinExtension = True
            End If
        End If
        If Not sinExtension Then
            d += ".svg"
        End If
        ' The name is used as a search pattern over the folder and all its subfolders, so wildcard
        ' characters in it act as wildcards, and on Windows the match ignores letter case.
        ' GetFiles throws when the folder does not exist; callers either catch that or let it
        ' propagate.
        Dim files() As String = System.IO.Directory.GetFiles(carpeta, d, System.IO.SearchOption.AllDirectories)
        If files Is Nothing Then
            Return ""
        End If
        ' Returns the first match only; when the same name exists in several subfolders, which one
        ' wins depends on the order GetFiles returns. With no match the loop body never runs and
        ' Nothing is returned, and every caller in this class ends up returning Nothing or False
        ' in that case.
        For Each archivoMiniatura In files
            Return archivoMiniatura
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Busca un archivo en la carpeta svg, y si lo encuentra crea la imagen
    ''' </summary>
    ''' <param name="claveStr"></param>
    ''' <returns></returns>
    Public Shared Function __DimeImagenSvgEnCarpeta(claveStr As ClavesSvgStr, Optional carpetaSvg_ As String = "{Images}") As DevExpress.Utils.Svg.SvgImage
        Return __DimeImagenSvgEnCarpeta(__ClaveStrImagenSvg(claveStr), carpetaSvg_)
    End Function

    ''' <summary>
    ''' Resolves the name to a path and loads it as a vector SvgImage without rasterizing. A missing
    ''' file gives Nothing, while a missing folder throws from __DimeArchivoEnCarpeta; nothing is
    ''' cached, so each call reads the file again.
    ''' </summary>
    Public Shared Function __DimeImagenSvgEnCarpeta(nombreArchivoSvg As String, Optional carpetaSvg_ As String = "{Images}") As DevExpress.Utils.Svg.SvgImage
        Dim rutaCompletaArchivoSvg As String = __DimeArchivoEnCarpeta(nombreArchivoSvg, carpetaSvg_)
        If String.IsNullOrWhiteSpace(rutaCompletaArchivoSvg) Then
            Return Nothing
        End If
        Return __DimeImagenSvg(rutaCompletaArchivoSvg)
    End Function

    ''' <summary>
    ''' Enum variant that rasterizes; the Try turns any failure, including a missing folder or a
    ''' file that fails to load, into Nothing.
    ''' </summary>
    Public Shared Function __DimeImage(claveStr As ClavesSvgStr, Optional carpetaSvg_ As String = "{Images}", Optional imageSize As Size = Nothing, Optional paleta As DevExpress.Utils.Design.ISvgPaletteProvider = Nothing) As Image
        Try
            Return __DimeImage(__DimeArchivoEnCarpeta(claveStr, carpetaSvg_), imageSize, paleta)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the file as an SvgBitmap and renders it to a raster Image at the requested size with a
    ''' color palette. The size defaults to Size.Empty and only its Width is checked: Size(0, 50)
    ''' renders at 32 by 32, while Size(50, 0) is passed to Render unchanged.
    ''' </summary>
    Public Shared Function __DimeImage(rutaCompletaArchivoImagenSvg As String, Optional imageSize As Size = Nothing, Optional paleta As DevExpress.Utils.Design.ISvgPaletteProvider = Nothing) As Image
        Dim iconoBitmap As DevExpress.Utils.Svg.SvgBitmap = __DimeBitmapSvg(rutaCompletaArchivoImagenSvg)
        If iconoBitmap Is Nothing Then
            Return Nothing
        End If
        If imageSize.Width = 0 Then
            imageSize = New Size(32, 32)
        End If
        ' Without a palette, the colors come from the skin provider obtained for the name
        ' "Default", taken for the Normal object state, rather than from any particular control's
        ' palette.
        If paleta Is Nothing Then
            Dim skinProvider As DevExpress.Skins.ISkinProvider = DevExpress.Skins.SkinProviderHelper.GetSkinProvider("Default")
            paleta = DevExpress.Utils.Svg.SvgPaletteHelper.GetSvgPalette(skinProvider, DevExpress.Utils.Drawing.ObjectState.Normal)
        End If
        Return iconoBitmap.Render(imageSize, paleta, DevExpress.Utils.DefaultBoolean.Default, DevExpress.Utils.DefaultBoolean.Default)
    End Function

    ''' <summary>
    ''' File.Exists is false for a missing, null or empty path, so an unresolved lookup becomes
    ''' Nothing here rather than an exception from FromFile.
    ''' </summary>
    Public Shared Function __DimeBitmapSvg(rutaCompletaArchivoImagenSvg As String) As DevExpress.Utils.Svg.SvgBitmap
        If System.IO.File.Exists(rutaCompletaArchivoImagenSvg) Then
            Return DevExpress.Utils.Svg.SvgBitmap.FromFile(rutaCompletaArchivoImagenSvg)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Same existence check as __DimeBitmapSvg, but returns an SvgImage, the form the DevExpress
    ''' image options below accept, instead of an SvgBitmap used for rendering.
    ''' </summary>
    Public Shared Function __DimeImagenSvg(rutaCompletaArchivoImagenSvg As String) As DevExpress.Utils.Svg.SvgImage
        If System.IO.File.Exists(rutaCompletaArchivoImagenSvg) Then
            Return DevExpress.Utils.Svg.SvgImage.FromFile(rutaCompletaArchivoImagenSvg)
        End If
        Return Nothing
    End Function

#End Region

#Region "Asignar imagenes a controles"

    ''' <summary>
    ''' Core setter that the button overloads funnel into by passing their ImageOptions. A Nothing
    ''' image returns False and leaves the options untouched; otherwise the image and location are
    ''' set.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraEditors.SimpleButtonImageOptions, imagen As DevExpress.Utils.Svg.SvgImage, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Try
            If imagen Is Nothing Then
                Return False
            End If
            imageOptions.SvgImage = imagen
            imageOptions.Location = posicion
            ' A size with Width 0, the default, keeps whatever SvgImageSize the options already
            ' had; any other size replaces it, even one whose Height is 0.
            If tamano.Width = 0 Then
            Else
                imageOptions.SvgImageSize = tamano
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shared button overloads look the file up on disk on each call and use no cache. The lookup
    ''' runs while the arguments are evaluated, before the Try in the core setter, so a missing
    ''' folder throws out of these methods.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(boton As DevExpress.XtraEditors.SimpleButton, claveSvgStr As ClavesSvgStr, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveSvgStr, carpeta), posicion, tamano)
    End Function

    Public Shared Function __ColocarImagenSvg(boton As DevExpress.XtraEditors.SimpleButton, claveImagenSvg As String, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveImagenSvg, carpeta), posicion, tamano)
    End Function

    Public Shared Function __ColocarImagenSvg(boton As DevExpress.XtraEditors.CheckButton, claveSvgStr As ClavesSvgStr, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveSvgStr, carpeta), posicion, tamano)
    End Function

    Public Shared Function __ColocarImagenSvg(boton As DevExpress.XtraEditors.CheckButton, claveImagenSvg As String, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveImagenSvg, carpeta), posicion, tamano)
    End Function

    ''' <summary>
    ''' Instance overloads take the image from DimeImagenSvg, so repeated requests for the same name
    ''' reuse one cached SvgImage from CarpetaSvg instead of reading the file again. A name with no
    ''' file is searched for again on each call, because misses are not cached.
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As DevExpress.XtraEditors.CheckButton, claveStr As ClavesSvgStr, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(ctr.ImageOptions, DimeImagenSvg(claveStr), posicion, tamano)
    End Function

    Public Function ColocarImagenSvg(boton As DevExpress.XtraEditors.CheckButton, claveImagenSvg As String, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveImagenSvg), posicion, tamano)
    End Function

    Public Function ColocarImagenSvg(boton As DevExpress.XtraEditors.SimpleButton, claveStr As ClavesSvgStr, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveStr), posicion, tamano)
    End Function

    Public Function ColocarImagenSvg(boton As DevExpress.XtraEditors.SimpleButton, claveImagenSvg As String, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveImagenSvg), posicion, tamano)
    End Function

    ''' <summary>
    ''' ByRef does not change what is modified here: the properties of the passed options object are
    ''' set and the variable itself is never reassigned.
    ''' </summary>
    Public Function ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraEditors.SimpleButtonImageOptions, claveSvgStr As ClavesSvgStr, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveSvgStr), posicion, tamano)
    End Function

    Public Function ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraEditors.SimpleButtonImageOptions, claveImagenSvg As String, Optional posicion As DevExpress.XtraEditors.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveImagenSvg), posicion, tamano)
    End Function

    ''' <summary>
    ''' Label counterpart of the button core setter: it sets the SVG image and a ContentAlignment
    ''' instead of an ImageLocation, with the same handling of a Nothing image, a Width of 0 and
    ''' exceptions.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraEditors.LabelControlImageOptions, imagen As DevExpress.Utils.Svg.SvgImage, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Try
            If imagen Is Nothing Then
                Return False
            End If
            imageOptions.SvgImage = imagen
            imageOptions.Alignment = alineacion
            If tamano.Width = 0 Then
            Else
                imageOptions.SvgImageSize = tamano
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shared label overloads search the folder on every call; as with the shared button overloads,
    ''' a missing folder throws out of the lookup.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraEditors.LabelControlImageOptions, claveSvgStr As ClavesSvgStr, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(imageOptions, __DimeImagenSvgEnCarpeta(claveSvgStr, carpeta), alineacion, tamano)
    End Function

    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraEditors.LabelControlImageOptions, claveArchivoSvg As String, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(imageOptions, __DimeImagenSvgEnCarpeta(claveArchivoSvg, carpeta), alineacion, tamano)
    End Function

    ''' <summary>
    ''' Instance label overloads go through the cache rooted at CarpetaSvg.
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As DevExpress.XtraEditors.LabelControl, claveStr As ClavesSvgStr, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(ctr.ImageOptions, DimeImagenSvg(claveStr), alineacion, tamano)
    End Function

    Public Function ColocarImagenSvg(ctr As DevExpress.XtraEditors.LabelControl, claveImagenSvg As String, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(ctr.ImageOptions, DimeImagenSvg(claveImagenSvg), alineacion, tamano)
    End Function

    Public Function ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraEditors.LabelControlImageOptions, claveImagenSvg As String, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveImagenSvg), alineacion, tamano)
    End Function

    ''' <summary>
    ''' Plain WinForms target: the raster image is assigned only to a Button, Label, CheckBox or
    ''' RadioButton, tested in that order, and any other control type returns False with nothing
    ''' changed. The control receives the same Image instance the caller passed.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ctr As System.Windows.Forms.Control, imagen As Image, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft) As Boolean
        Try
            If imagen Is Nothing Then
                Return False
            End If
            If TypeOf (ctr) Is System.Windows.Forms.Button Then
                With CType(ctr, System.Windows.Forms.Button)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            End If
            If TypeOf (ctr) Is System.Windows.Forms.Label Then
                With CType(ctr, System.Windows.Forms.Label)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            End If
            If TypeOf (ctr) Is System.Windows.Forms.CheckBox Then
                With CType(ctr, System.Windows.Forms.CheckBox)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            End If
            If TypeOf (ctr) Is System.Windows.Forms.RadioButton Then
                With CType(ctr, System.Windows.Forms.RadioButton)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resolves the file, rasterizes it with __DimeImage at tamano, or 32 by 32 when its Width is
    ''' 0, using the default palette, then assigns the bitmap. Any failure, including a missing
    ''' folder, returns False.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ctr As System.Windows.Forms.Control, claveSvgStr As ClavesSvgStr, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Try
            Dim rutaArchivo As String = __DimeArchivoEnCarpeta(claveSvgStr, carpeta)
            If String.IsNullOrWhiteSpace(rutaArchivo) Then
                Return False
            End If
            Dim image As Image = __DimeImage(rutaArchivo, tamano)
            Return __ColocarImagenSvg(ctr, image, alineacion)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' String counterpart of the previous overload; the name may include or omit the .svg
    ''' extension.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ctr As System.Windows.Forms.Control, claveImagenSvg As String, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Try
            Dim rutaArchivo As String = __DimeArchivoEnCarpeta(claveImagenSvg, carpeta)
            If String.IsNullOrWhiteSpace(rutaArchivo) Then
                Return False
            End If
            Dim image As Image = __DimeImage(rutaArchivo, tamano)
            Return __ColocarImagenSvg(ctr, image, alineacion)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resolves through CarpetaSvg but skips the SvgImageCollection cache, because these controls
    ''' take a raster Image. There is no Try here: a missing CarpetaSvg folder throws from the file
    ''' search, while a missing file gives a Nothing path, then a Nothing image, then False.
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As System.Windows.Forms.Control, claveSvgStr As ClavesSvgStr, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Dim rutaArchivo As String = DimeArchivoEnCarpeta(claveSvgStr)
        Dim image As Image = __DimeImage(rutaArchivo, tamano)
        Return __ColocarImagenSvg(ctr, image, alineacion)
    End Function

    ''' <summary>
    ''' Delegates to the shared string overload with CarpetaSvg; an empty CarpetaSvg falls back to
    ''' the default Images folder there, and errors return False.
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As System.Windows.Forms.Control, claveImagenSvg As String, Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(ctr, claveImagenSvg, alineacion, tamano, CarpetaSvg)
    End Function

    ''' <summary>
    ''' Bar item core setter: like the button version, but only the SVG image and the optional size
    ''' are set, with no location.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraBars.BarItemImageOptions, imagen As DevExpress.Utils.Svg.SvgImage, Optional tamano As Size = Nothing) As Boolean
        Try
            If imagen Is Nothing Then
                Return False
            End If
            imageOptions.SvgImage = imagen
            If tamano.Width = 0 Then
            Else
                imageOptions.SvgImageSize = tamano
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shared bar item overloads read from disk on every call.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(item As DevExpress.XtraBars.BarItem, claveStr As ClavesSvgStr, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(item.ImageOptions, __DimeImagenSvgEnCarpeta(claveStr, carpeta), tamano)
    End Function

    Public Shared Function __ColocarImagenSvg(item As DevExpress.XtraBars.BarItem, claveImagenSvg As String, Optional tamano As Size = Nothing, Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(item.ImageOptions, __DimeImagenSvgEnCarpeta(claveImagenSvg, carpeta), tamano)
    End Function

    ''' <summary>
    ''' Unlike its sibling overloads, this one wraps the cached lookup in a Try, so a missing
    ''' CarpetaSvg folder returns False instead of throwing.
    ''' </summary>
    Public Function ColocarImagenSvg(ByRef imageOptions As DevExpress.XtraBars.BarItemImageOptions, claveImagenSvg As String, Optional tamano As Size = Nothing) As Boolean
        Try
            Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveImagenSvg), tamano)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Instance bar item overloads use the cache; on a cache miss, a missing folder throws from
    ''' DimeImagenSvg.
    ''' </summary>
    Public Function ColocarImagenSvg(item As DevExpress.XtraBars.BarItem, claveStr As ClavesSvgStr, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(item.ImageOptions, DimeImagenSvg(claveStr), tamano)
    End Function

    Public Function ColocarImagenSvg(boton As DevExpress.XtraBars.BarItem, claveImagenSvg As String, Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveImagenSvg), tamano)
    End Function


    ''' <summary>
    ''' Rasterizes from CarpetaSvg without using the SvgImageCollection cache; any exception becomes
    ''' Nothing.
    ''' </summary>
    Public Function DimeImage(claveStr As ClavesSvgStr, Optional imageSize As Size = Nothing, Optional paleta As DevExpress.Utils.Design.ISvgPaletteProvider = Nothing) As Image
        Try
            Return __DimeImage(DimeArchivoEnCarpeta(claveStr), imageSize, paleta)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

#Region "Cache"

    ''' <summary>
    ''' Cache of loaded images keyed by name, filled lazily by DimeImagenSvg and in bulk by
    ''' CargarCarpetaSvg; the constructor replaces this initial instance with a new empty one. No
    ''' entry is ever removed, so a file changed on disk after caching is not read again.
    ''' </summary>
    Private _Svg As New DevExpress.Utils.SvgImageCollection()
    ''' <summary>
    ''' Root folder for all instance lookups, set by the constructor with the placeholder already
    ''' resolved. Changing it later affects only future misses, and images cached from the old
    ''' folder stay in _Svg under the same keys.
    ''' </summary>
    Public Property CarpetaSvg As String

    ''' <summary>
    ''' Exposes the cache itself, so entries a caller adds to it directly are then returned by
    ''' DimeImagenSvg.
    ''' </summary>
    Public ReadOnly Property Svg As DevExpress.Utils.SvgImageCollection
        Get
            Return _Svg
        End Get
    End Property

    ''' <summary>
    ''' Uses the member's file name as the cache key, e.g. Exit_ is looked up as "Exit".
    ''' </summary>
    Public Function DimeImagenSvg(claveStr As ClavesSvgStr) As DevExpress.Utils.Svg.SvgImage
        Return DimeImagenSvg(__ClaveStrImagenSvg(claveStr))
    End Function

    ''' <summary>
    ''' Cache-first lookup: when the indexer returns an image it is returned directly; on Nothing
    ''' the folder is searched, and only a found image is added under the exact key given. A key
    ''' that includes the extension, such as "Save.svg", never matches the extension-less keys
    ''' CargarCarpetaSvg creates, so it is searched for and cached as a separate entry.
    ''' </summary>
    Public Function DimeImagenSvg(clave As String) As DevExpress.Utils.Svg.SvgImage
        Dim svgi As DevExpress.Utils.Svg.SvgImage = _Svg(clave)
        If svgi Is Nothing Then
            svgi = __DimeImagenSvgEnCarpeta(clave, CarpetaSvg)
            If svgi Is Nothing Then
                Return Nothing
            Else
                _Svg.Add(clave, svgi)
                Return svgi
            End If
        Else
            Return svgi
        End If
    End Function

    ''' <summary>
    ''' Path lookup in CarpetaSvg without caching; returns Nothing when no file matches and throws
    ''' when the folder is missing.
    ''' </summary>
    Public Function DimeArchivoEnCarpeta(claveSvgStr As ClavesSvgStr) As String
        Return __DimeArchivoEnCarpeta(__ClaveStrImagenSvg(claveSvgStr), CarpetaSvg)
    End Function

    ''' <summary>
    ''' Resolves the placeholder or an empty string to the default folder before storing it, so
    ''' CarpetaSvg starts as a real path. With cargarImagenesEnMemoria every SVG under that folder
    ''' is loaded at once; if the folder does not exist, CargarCarpetaSvg throws and construction
    ''' fails.
    ''' </summary>
    Public Sub New(Optional carpetaSvg_ As String = "{Images}", Optional cargarImagenesEnMemoria As Boolean = False)
        _Svg = New DevExpress.Utils.SvgImageCollection()
        If carpetaSvg_ = "{Images}" OrElse carpetaSvg_ = "" Then
            carpetaSvg_ = __CarpetaSvgPorDefecto()
        End If
        CarpetaSvg = carpetaSvg_
        If cargarImagenesEnMemoria Then
            CargarCarpetaSvg("")
        End If
    End Sub

    ''' <summary>
    ''' Loads every .svg file under the folder and its subfolders into the cache, keyed by file name
    ''' without extension, so Images\Icons\Save.svg becomes key "Save". An empty argument means
    ''' CarpetaSvg. It returns True when the scan completes and never returns False, since a missing
    ''' folder or a failing search throws, wrapped in an exception naming the folder.
    ''' </summary>
    Public Function CargarCarpetaSvg(Optional carpetaSvgACargar As String = "") As Boolean
        Try
            If String.IsNullOrWhiteSpace(carpetaSvgACargar) Then
                carpetaSvgACargar = CarpetaSvg
            End If
            If IO.Directory.Exists(carpetaSvgACargar) Then
                Dim files() As String = System.IO.Directory.GetFiles(carpetaSvgACargar, "*.svg", System.IO.SearchOption.AllDirectories)
                For Each archivoMiniatura In files
                    ' Files with the same name in different subfolders produce the same key; if
                    ' Add throws for one, the error is passed to Util.MostrarError and loading
                    ' continues with the next file.
                    Dim claveStr As String = System.IO.Path.GetFileNameWithoutExtension(archivoMiniatura)
                    ' The file is loaded outside the inner Try, so a file that throws while
                    ' loading stops the whole scan and surfaces through the outer wrapper.
                    Dim image As DevExpress.Utils.Svg.SvgImage = __DimeImagenSvg(archivoMiniatura)
                    Try
                        _Svg.Add(claveStr, image)
                    Catch ex As Exception
                        Util.MostrarError(New Exception("Error cargando imagen: " + claveStr, ex), "")
                    End Try
                Next
                Return True
            Else
                ' Caught by the Catch below and rethrown wrapped, so callers see the generic
                ' folder message with this one as its InnerException.
                Throw New Exception("Carpeta no encontrada: " + carpetaSvgACargar)
            End If
        Catch ex As Exception
            Throw New Exception("Error cargando imagenes de la carpeta " + carpetaSvgACargar, ex)
        End Try
    End Function

#End Region

End Class
