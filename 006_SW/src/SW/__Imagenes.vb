' Finds SVG icon files by name under an image folder and puts them on DevExpress and Windows Forms
' controls. A name comes either from the ClavesSvgStr enum or from a plain string, and the enum
' name minus any trailing underscore is the file name. __DimeArchivoEnCarpeta turns a name into a
' path by a recursive folder search. That path is loaded as a vector SvgImage for DevExpress image
' options, or rendered to a bitmap for Windows Forms controls. The Shared overloads take a folder
' argument and search disk on each call. The instance overloads use CarpetaSvg and, for vector
' images, keep what they load in the _Svg collection so later requests skip the disk.
Imports System.IO
Imports DevExpress.Skins
Imports DevExpress.Utils
Imports DevExpress.Utils.Design
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports SW
Imports StrExtensiones

Namespace SW
''' <summary>
''' Each instance pairs one folder (CarpetaSvg) with one image cache (_Svg). The Shared members have
''' names starting with a double underscore and read no instance state, so they can be used without
''' building an instance.
''' </summary>
Public Class __Imagenes

    ''' <summary>
    ''' Cache of loaded vector images keyed by name. CargarCarpetaSvg fills it with keys taken from
    ''' file names without extension, and DimeImagenSvg adds keys exactly as its caller spelled
    ''' them. The constructor replaces this initial collection with a new one.
    ''' </summary>
    Private _Svg As New SvgImageCollection
    ''' <summary>
    ''' A member's name, after __ClaveStrImagenSvg strips a trailing underscore, is the file name
    ''' searched for with .svg appended. Renaming a member therefore changes which file is looked
    ''' up, and a member with no matching file on disk just yields no image.
    ''' </summary>
    Public Enum ClavesSvgStr
        ' Defaults
        Yes
        ''' <summary>
        ''' The trailing underscore is not part of the file name: No_ resolves to No.svg, and the
        ''' same happens for every member that ends in an underscore.
        ''' </summary>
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
        ' Documentos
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
        ' Formas
        RightTriangle
        Ellipse
        Rectangle
        Hexagon
        ' Iconos que piden las demás partes
        CancelSvg
        Cerrar
        CrystalImageGalleryPanoramaZoomFitHover
        CrystalImageGalleryPanoramaZoomInHover
        CrystalImageGalleryPanoramaZoomOutHover
        CrystalImageGalleryVCRPlaybackFirstHover
        CrystalImageGalleryVCRPlaybackLastHover
        CrystalImageGalleryVCRPlaybackNextHover
        CrystalImageGalleryVCRPlaybackPrevHover
        DisqueteSvg
        Extras
        Herramientas
        ImprimirDocSvg
        OkSvg
        Permiso_Conceder
        Permiso_Denegar
        Permiso_Todos_Conceder
        Permiso_Todos_Denegar
        Settings
        SvgLayout
        SvgStrImageDatabase_70x70
        SvgStrImagePropiedades_68x68
        Vinculos
        VistaValeSvg
        call_2_8x8
        cerrarperiodo
        flecha_derecha_circulo
        flecha_izquierda_circulo
        leer_codigo_barras
        puzzle_piece_3_11x11
        stop_circle_16x16
    End Enum
    ''' <summary>
    ''' Resolves to the Images subfolder of the application's own directory. The "{Images}"
    ''' placeholder and the empty string both map here in the folder-taking methods and in the
    ''' constructor.
    ''' </summary>
    Public Shared Function __CarpetaSvgPorDefecto() As String
        Return My.Application.Info.DirectoryPath + "\Images"
    End Function
    ''' <summary>
    ''' Turns an enum member into a file name by removing at most one trailing underscore. Example:
    ''' Exit_ gives "Exit" and Save gives "Save". The ".svg" extension is added later by
    ''' __DimeArchivoEnCarpeta.
    ''' </summary>
    Private Shared Function __ClaveStrImagenSvg(claveStr As ClavesSvgStr) As String
        Dim str = claveStr.ToString
        ' An enum member name is never empty, so reading its last character cannot run past the
        ' start of the string.
        If str.Substring(str.Length - 1) = "_" Then
            str = str.Substring(0, str.Length - 1)
        End If
        Return str
    End Function
    ''' <summary>
    ''' Enum entry point. It only converts the member to its file name and delegates to the string
    ''' overload, so both overloads share the same folder and extension rules.
    ''' </summary>
    Public Shared Function __DimeArchivoEnCarpeta(claveSvgStr As ClavesSvgStr, Optional carpeta As String = "{Images}") As String
        Return __DimeArchivoEnCarpeta(__ClaveStrImagenSvg(claveSvgStr), carpeta)
    End Function
    Public Shared Function __DimeArchivoEnCarpeta(nombreArchivo As String, Optional carpeta As String = "{Images}") As String
        ' A blank or Nothing name returns "" before any disk access, so callers get the same "not
        ' found" signal as for a missing file.
        If String.IsNullOrWhiteSpace(nombreArchivo) Then
            Return ""
        End If
        ' Both the empty string and the "{Images}" placeholder select the default folder beside
        ' the executable.
        If carpeta = "" OrElse carpeta = "{Images}" Then
            carpeta = __CarpetaSvgPorDefecto()
        End If
        Dim esSvg As Boolean = False
        ' The name is trimmed before its extension is checked, so " Save " searches for Save.svg.
        Dim n = nombreArchivo.Trim
        ' The extension test needs more than four characters. "logo.SVG" is kept as is because the
        ' check ignores case, "Save" becomes "Save.svg", and a name that is exactly ".svg" becomes
        ' ".svg.svg".
        If n.Length > 4 Then
            If n.Substring(n.Length - 4).ToUpper = ".SVG" Then
                esSvg = True
            End If
        End If
        If Not esSvg Then
            n += ".svg"
        End If
        ' The name is passed to GetFiles as a search pattern across every subfolder, so wildcard
        ' characters in it widen the match. GetFiles throws if the folder does not exist, and this
        ' method does not catch that.
        Dim arr = Directory.GetFiles(carpeta, n, SearchOption.AllDirectories)
        If arr Is Nothing Then
            Return ""
        Else
            ' Returns the first path GetFiles lists. If two subfolders hold files with the same
            ' name, which one wins depends on that listing order.
            For Each s In arr
                Return s
            Next
        End If
        ' Reached when nothing matches, so the result is Nothing rather than "". Callers test with
        ' IsNullOrWhiteSpace, which treats both the same.
        Return Nothing
    End Function
    ''' <summary>
    ''' Enum overload that converts the member to its file name and defers to the string version
    ''' below.
    ''' </summary>
    Public Shared Function __DimeImagenSvgEnCarpeta(claveStr As ClavesSvgStr, Optional carpetaSvg_ As String = "{Images}") As SvgImage
        Return __DimeImagenSvgEnCarpeta(__ClaveStrImagenSvg(claveStr), carpetaSvg_)
    End Function
    ''' <summary>
    ''' Combines the recursive search with loading. A blank or missing result returns Nothing
    ''' instead of trying to read a file. Nothing is cached, so each call searches the folder again.
    ''' </summary>
    Public Shared Function __DimeImagenSvgEnCarpeta(nombreArchivoSvg As String, Optional carpetaSvg_ As String = "{Images}") As SvgImage
        Dim r = __DimeArchivoEnCarpeta(nombreArchivoSvg, carpetaSvg_)
        If String.IsNullOrWhiteSpace(r) Then
            Return Nothing
        End If
        Return __DimeImagenSvg(r)
    End Function
    ''' <summary>
    ''' Produces a raster image for controls that cannot hold an SvgImage. A missing file gives
    ''' Nothing, which the Windows Forms setter turns into a False result.
    ''' </summary>
    Public Shared Function __DimeImage(rutaCompletaArchivoImagenSvg As String, Optional imageSize As Size = Nothing, Optional paleta As ISvgPaletteProvider = Nothing) As Image
        Dim img = __DimeBitmapSvg(rutaCompletaArchivoImagenSvg)
        If img Is Nothing Then
            Return Nothing
        End If
        ' Only Width is tested, so an omitted size (0x0) and a size such as 0x16 both become
        ' 32x32.
        If imageSize.Width = 0 Then
            imageSize = New Size(32, 32)
        End If
        ' Without a palette, the colours come from the DevExpress "Default" skin in its normal
        ' state, so the bitmap does not follow the application's current skin.
        If paleta Is Nothing Then
            Dim sp = SkinProviderHelper.GetSkinProvider("Default")
            paleta = SvgPaletteHelper.GetSvgPalette(sp, DevExpress.Utils.Drawing.ObjectState.Normal)
        End If
        ' The bitmap is drawn once at the chosen size, so it does not rescale later the way an
        ' SvgImage on a DevExpress control can.
        Return img.Render(imageSize, paleta, DefaultBoolean.Default, DefaultBoolean.Default)
    End Function
    ''' <summary>
    ''' The existence check makes a missing path or Nothing return Nothing instead of raising from
    ''' FromFile.
    ''' </summary>
    Public Shared Function __DimeBitmapSvg(rutaCompletaArchivoImagenSvg As String) As SvgBitmap
        If File.Exists(rutaCompletaArchivoImagenSvg) Then
            Return SvgBitmap.FromFile(rutaCompletaArchivoImagenSvg)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Same guard as __DimeBitmapSvg but yields a vector SvgImage, which is what the DevExpress
    ''' image options and the cache hold.
    ''' </summary>
    Public Shared Function __DimeImagenSvg(rutaCompletaArchivoImagenSvg As String) As SvgImage
        If File.Exists(rutaCompletaArchivoImagenSvg) Then
            Return SvgImage.FromFile(rutaCompletaArchivoImagenSvg)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Common setter that every SimpleButton and CheckButton overload reaches. It returns False
    ''' when the image is Nothing or any property assignment throws, and True once the image and its
    ''' location are applied.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As SimpleButtonImageOptions, imagen As SvgImage,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing) As Boolean
        Try
            If imagen Is Nothing Then
                Return False
            End If
            imageOptions.SvgImage = imagen
            imageOptions.Location = posicion
            ' A zero width means no size was given, so the control keeps its current SvgImageSize
            ' rather than being set to 0x0.
            If tamano.Width = 0 Then
            Else
                imageOptions.SvgImageSize = tamano
            End If
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(boton As SimpleButton, claveSvgStr As ClavesSvgStr,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        ' Shared path: it searches the given folder on every call and does not use or fill any
        ' instance cache. A missing file makes the inner setter return False.
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveSvgStr, carpeta), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(boton As SimpleButton, claveImagenSvg As String,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveImagenSvg, carpeta), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(boton As CheckButton, claveSvgStr As ClavesSvgStr,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveSvgStr, carpeta), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(boton As CheckButton, claveImagenSvg As String,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        ' The CheckButton overloads pass the button's image options to the same setter as the
        ' SimpleButton ones, so position and size behave identically.
        Return __ColocarImagenSvg(boton.ImageOptions, __DimeImagenSvgEnCarpeta(claveImagenSvg, carpeta), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As CheckButton, claveStr As ClavesSvgStr,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing) As Boolean
        ' Instance path: DimeImagenSvg serves the image from _Svg when it is already there and
        ' otherwise loads it from CarpetaSvg and stores it, so repeated calls for the same name
        ' read disk once.
        Return __ColocarImagenSvg(ctr.ImageOptions, DimeImagenSvg(claveStr), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(boton As CheckButton, claveImagenSvg As String,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveImagenSvg), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(boton As SimpleButton, claveStr As ClavesSvgStr,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveStr), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(boton As SimpleButton, claveImagenSvg As String,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveImagenSvg), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(ByRef imageOptions As SimpleButtonImageOptions, claveSvgStr As ClavesSvgStr,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing) As Boolean
        ' Takes image options directly so a caller can target an options object that is not
        ' reached through a button, with the same cached lookup as the button overloads.
        Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveSvgStr), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(ByRef imageOptions As SimpleButtonImageOptions, claveImagenSvg As String,
                                      Optional posicion As ImageLocation = ImageLocation.TopCenter,
                                      Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveImagenSvg), posicion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As LabelControlImageOptions, imagen As SvgImage,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing) As Boolean
        Try
            If imagen Is Nothing Then
                Return False
            End If
            imageOptions.SvgImage = imagen
            imageOptions.Alignment = alineacion
            ' As with buttons, a zero width leaves the label's existing SvgImageSize in place.
            If tamano.Width = 0 Then
            Else
                imageOptions.SvgImageSize = tamano
            End If
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As LabelControlImageOptions, claveSvgStr As ClavesSvgStr,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        ' Shared label path that searches the folder argument on each call, with no caching.
        Return __ColocarImagenSvg(imageOptions, __DimeImagenSvgEnCarpeta(claveSvgStr, carpeta), alineacion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As LabelControlImageOptions, claveArchivoSvg As String,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(imageOptions, __DimeImagenSvgEnCarpeta(claveArchivoSvg, carpeta), alineacion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As LabelControl, claveStr As ClavesSvgStr,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing) As Boolean
        ' Instance label paths take the image from the _Svg cache, loading it from CarpetaSvg on a
        ' first miss.
        Return __ColocarImagenSvg(ctr.ImageOptions, DimeImagenSvg(claveStr), alineacion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As LabelControl, claveImagenSvg As String,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(ctr.ImageOptions, DimeImagenSvg(claveImagenSvg), alineacion, tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(ByRef imageOptions As LabelControlImageOptions, claveImagenSvg As String,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveImagenSvg), alineacion, tamano)
    End Function

    ''' <summary>
    ''' Assigns an already rendered bitmap to a Windows Forms control. Only Button, Label, CheckBox
    ''' and RadioButton are recognised. Each gets the same Image and ImageAlign pair.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ctr As Windows.Forms.Control, imagen As Image,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft) As Boolean
        Try
            If imagen Is Nothing Then
                Return False
            End If
            If TypeOf (ctr) Is Windows.Forms.Button Then
                With CType(ctr, Windows.Forms.Button)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            ElseIf TypeOf (ctr) Is Windows.Forms.Label Then
                With CType(ctr, Windows.Forms.Label)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            ElseIf TypeOf (ctr) Is Windows.Forms.CheckBox Then
                With CType(ctr, Windows.Forms.CheckBox)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            ElseIf TypeOf (ctr) Is Windows.Forms.RadioButton Then
                With CType(ctr, Windows.Forms.RadioButton)
                    .Image = imagen
                    .ImageAlign = alineacion
                End With
                Return True
            End If
        Catch ex As Exception
        End Try
        ' Reached for any other control type, for a Nothing image, or after a swallowed exception,
        ' and in every case the control is left unchanged.
        Return False
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ctr As Windows.Forms.Control, claveSvgStr As ClavesSvgStr,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        ' Resolves the file, renders it to a bitmap at the requested size (32x32 if none is given)
        ' with the default skin palette, and hands it to the Windows Forms setter. Errors,
        ' including a missing folder, come back as False.
        Try
            Dim svgf = __DimeArchivoEnCarpeta(claveSvgStr, carpeta)
            If String.IsNullOrWhiteSpace(svgf) Then
                Return False
            End If
            Dim img = __DimeImage(svgf, tamano)
            Return __ColocarImagenSvg(ctr, img, alineacion)
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ctr As Windows.Forms.Control, claveImagenSvg As String,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        ' String-name twin of the enum version above, with the same folder search, rendering and
        ' error handling.
        Try
            Dim svgf = __DimeArchivoEnCarpeta(claveImagenSvg, carpeta)
            If String.IsNullOrWhiteSpace(svgf) Then
                Return False
            End If
            Dim img = __DimeImage(svgf, tamano)
            Return __ColocarImagenSvg(ctr, img, alineacion)
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Function ColocarImagenSvg(ctr As Windows.Forms.Control, claveSvgStr As ClavesSvgStr,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing) As Boolean
        ' Resolves against CarpetaSvg and bypasses the _Svg cache, because Windows Forms controls
        ' need a rendered bitmap. This method has no Try block, so a folder search that throws
        ' reaches the caller. A name with no file gives Nothing, which __DimeImage and the setter
        ' turn into False.
        Dim svgf = DimeArchivoEnCarpeta(claveSvgStr)
        Dim img = __DimeImage(svgf, tamano)
        Return __ColocarImagenSvg(ctr, img, alineacion)
    End Function
    Public Function ColocarImagenSvg(ctr As Windows.Forms.Control, claveImagenSvg As String,
                                      Optional alineacion As ContentAlignment = ContentAlignment.MiddleLeft,
                                      Optional tamano As Size = Nothing) As Boolean
        ' Delegates to the Shared version with CarpetaSvg, so errors are caught there and come
        ' back as False. Like the enum overload, it does not use the cache.
        Return __ColocarImagenSvg(ctr, claveImagenSvg, alineacion, tamano, CarpetaSvg)
    End Function
    ''' <summary>
    ''' Setter for bar items such as ribbon and toolbar buttons. There is no position parameter;
    ''' only the image and an optional size are applied, and a zero width keeps the current size.
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(ByRef imageOptions As BarItemImageOptions, imagen As SvgImage,
                                       Optional tamano As Size = Nothing) As Boolean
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
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(item As BarItem, claveStr As ClavesSvgStr,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        ' Shared bar item path that searches the folder argument on each call.
        Return __ColocarImagenSvg(item.ImageOptions, __DimeImagenSvgEnCarpeta(claveStr, carpeta), tamano)
    End Function
    ''' <summary>
    ''' Recibe las imágenes en formato svg
    ''' </summary>
    Public Shared Function __ColocarImagenSvg(item As BarItem, claveImagenSvg As String,
                                      Optional tamano As Size = Nothing,
                                      Optional carpeta As String = "{Images}") As Boolean
        Return __ColocarImagenSvg(item.ImageOptions, __DimeImagenSvgEnCarpeta(claveImagenSvg, carpeta), tamano)
    End Function
    Public Function ColocarImagenSvg(ByRef imageOptions As BarItemImageOptions, claveImagenSvg As String,
                                      Optional tamano As Size = Nothing) As Boolean
        Try
            ' The Try here also covers exceptions raised while DimeImagenSvg searches CarpetaSvg,
            ' so those come back as False. The other bar item instance overloads have no such
            ' guard.
            Return __ColocarImagenSvg(imageOptions, DimeImagenSvg(claveImagenSvg), tamano)
        Catch ex As Exception
        End Try
        Return False
    End Function
    Public Function ColocarImagenSvg(item As BarItem, claveStr As ClavesSvgStr,
                                      Optional tamano As Size = Nothing) As Boolean
        ' Uses the cached lookup, so the first call for a name reads disk and later calls reuse
        ' the same SvgImage object.
        Return __ColocarImagenSvg(item.ImageOptions, DimeImagenSvg(claveStr), tamano)
    End Function
    Public Function ColocarImagenSvg(boton As BarItem, claveImagenSvg As String,
                                      Optional tamano As Size = Nothing) As Boolean
        Return __ColocarImagenSvg(boton.ImageOptions, DimeImagenSvg(claveImagenSvg), tamano)
    End Function
    ''' <summary>
    ''' Strips the enum member's trailing underscore, so No_ is cached and looked up as "No",
    ''' matching the key CargarCarpetaSvg gives No.svg.
    ''' </summary>
    Public Function DimeImagenSvg(claveStr As ClavesSvgStr) As SvgImage
        Return DimeImagenSvg(__ClaveStrImagenSvg(claveStr))
    End Function
    ''' <summary>
    ''' Cache-first lookup. A hit returns the stored image; a miss searches CarpetaSvg recursively
    ''' and caches the result only if a file was found. Names with no file are not remembered, so
    ''' each later request for them searches disk again.
    ''' </summary>
    Public Function DimeImagenSvg(clave As String) As SvgImage
        ' The key is used exactly as passed. "Save" and "Save.svg" are different keys, even though
        ' both resolve to the same file on a miss.
        Dim img = _Svg(clave)
        If img Is Nothing Then
            img = __DimeImagenSvgEnCarpeta(clave, CarpetaSvg)
            If img Is Nothing Then
                Return Nothing
            Else
                ' Stored under the caller's spelling of the name, which is why a later request
                ' must use the same spelling to get a cache hit.
                _Svg.Add(clave, img)
                Return img
            End If
        Else
            Return img
        End If
    End Function
    ''' <summary>
    ''' Enum-to-path lookup in CarpetaSvg only. It neither reads nor fills the image cache.
    ''' </summary>
    Public Function DimeArchivoEnCarpeta(claveSvgStr As ClavesSvgStr) As String
        Return __DimeArchivoEnCarpeta(__ClaveStrImagenSvg(claveSvgStr), CarpetaSvg)
    End Function
    ''' <summary>
    ''' Preloads every .svg file under the folder, including subfolders, into _Svg. An empty
    ''' argument means CarpetaSvg. It returns True on completion; every failure that is not reported
    ''' per file surfaces as an exception.
    ''' </summary>
    Public Function CargarCarpetaSvg(Optional carpetaSvgACargar As String = "") As Boolean
        Try
            If String.IsNullOrWhiteSpace(carpetaSvgACargar) Then
                carpetaSvgACargar = CarpetaSvg
            End If
            If Directory.Exists(carpetaSvgACargar) Then
                ' The search is recursive, so files in nested folders are loaded too, and their
                ' keys drop the folder part.
                Dim arr = Directory.GetFiles(carpetaSvgACargar, "*.svg", SearchOption.AllDirectories)
                For Each archivoSvg In arr
                    ' The key is the bare file name without extension, matching what
                    ' __ClaveStrImagenSvg produces for enum members, so preloaded images are hits
                    ' for enum requests.
                    Dim nombreArchivo = Path.GetFileNameWithoutExtension(archivoSvg)
                    Dim img = __DimeImagenSvg(archivoSvg)
                    Try
                        ' A failure to add one image is shown through Util.MostrarError and
                        ' loading moves on to the next file, so one bad entry does not stop the
                        ' rest.
                        _Svg.Add(nombreArchivo, img)
                    Catch ex As Exception
                        Util.MostrarError(New Exception("Error cargando imagen: " + nombreArchivo, ex), "")
                    End Try
                Next
                Return True
            Else
                ' This is raised inside the outer Try, so callers receive it wrapped as the inner
                ' exception of the "Error cargando imagenes" message.
                Throw New Exception("Carpeta no encontrada: " + carpetaSvgACargar)
            End If
        Catch ex As Exception
            ' Wraps any error from the whole load, including a file that fails while being read,
            ' because reading happens outside the per-file Try.
            Throw New Exception("Error cargando imagenes de la carpeta " + carpetaSvgACargar, ex)
        End Try
    End Function
    ''' <summary>
    ''' The folder rules match the Shared methods: "{Images}" or "" means the Images folder beside
    ''' the executable. Preloading is off by default, in which case images load lazily through
    ''' DimeImagenSvg.
    ''' </summary>
    Sub New(Optional carpetaSvg_ As String = "{Images}", Optional cargarImagenesEnMemoria As Boolean = False)
        ' Starts each instance with an empty cache, replacing the collection created at the field
        ' declaration.
        _Svg = New SvgImageCollection
        If carpetaSvg_ = "{Images}" OrElse carpetaSvg_ = "" Then
            carpetaSvg_ = __CarpetaSvgPorDefecto()
        End If
        ' CarpetaSvg must be set before CargarCarpetaSvg runs, because that method reads it when
        ' called with no argument.
        CarpetaSvg = carpetaSvg_
        If cargarImagenesEnMemoria Then
            ' Exceptions from preloading are not caught, so a missing folder makes the constructor
            ' itself throw.
            CargarCarpetaSvg()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Folder used by every instance lookup. It can be changed after construction; images already
    ''' in _Svg stay cached and keep being returned for their names.
    ''' </summary>
    Public Property CarpetaSvg As String
    ''' <summary>
    ''' Exposes the live cache itself, so items added or removed through it change what
    ''' DimeImagenSvg returns.
    ''' </summary>
    Public ReadOnly Property Svg As SvgImageCollection
        Get
            Return _Svg
        End Get
    End Property
End Class
End Namespace
