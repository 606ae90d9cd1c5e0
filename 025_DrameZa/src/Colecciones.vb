''' <summary>
''' The collections of a report and of the print queue. Like a VB Collection, an Integer index is
''' the position (from 1) and a String is the key: sections are keyed "S" and their number,
''' objects "section~object", styles "report~style", tables by their name.
''' </summary>
Public Class ColBase(Of T)
    Implements IEnumerable(Of T)

    ''' <summary>
    ''' _Col is a Visual Basic Collection. Integer arguments select a position counted from 1,
    ''' String arguments select a key, and key matching ignores case.
    ''' </summary>
    Private ReadOnly _Col As New Collection

    Public ReadOnly Property Count As Integer
        Get
            Return _Col.Count
        End Get
    End Property

    ''' <summary>
    ''' Asking for position 0 or for a position above Count throws. An Integer argument always
    ''' selects by position, so Item(5) never looks up a key "5".
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Indice As Integer) As T
        Get
            Return CType(_Col(Indice), T)
        End Get
    End Property

    ''' <summary>
    ''' Asking for a key that is not present throws instead of returning Nothing, so callers that
    ''' are unsure should check Contiene first.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Clave As String) As T
        Get
            Return CType(_Col(Clave), T)
        End Get
    End Property

    ''' <summary>
    ''' This is the keyed lookup without the exception. It returns False when the key is missing,
    ''' and it never matches items that were added with no key.
    ''' </summary>
    Public Function Contiene(ByVal Clave As String) As Boolean
        Return _Col.Contains(Clave)
    End Function

    Public Sub Remove(ByVal Indice As Integer)
        ' Every later item moves down one position. Any position saved before the call, such as
        ' the Indice returned by ColObjetos.DimeObjeto, then points to a different item.
        _Col.Remove(Indice)
    End Sub

    ''' <summary>
    ''' An empty or Nothing key stores the item without a key, so it can only be reached by position
    ''' or by enumeration. A key that is already present throws, and nothing is added.
    ''' </summary>
    Protected Function Agregar(ByVal Elemento As T, ByVal Clave As String) As T
        If String.IsNullOrEmpty(Clave) Then _Col.Add(Elemento) Else _Col.Add(Elemento, Clave)
        ' The element is returned so that each typed Add in the subclasses can build, store and
        ' hand back the new item in one expression.
        Return Elemento
    End Function

    Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
        ' Items come out in the order they were added, each one cast to T. That order is the print
        ' order for objects and the search order for styles.
        Return _Col.Cast(Of T).GetEnumerator
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        ' The non-generic enumerator uses the typed one, so For Each and LINQ see the same
        ' sequence.
        Return GetEnumerator()
    End Function
End Class

''' <summary>The reports queued for printing, with the connection and resources they share.</summary>
Public Class ColDocumentos
    Inherits ColBase(Of __Informe)

    Private _db As SW.__DB

    Public Sub New(ByVal db_ As SW.__DB)
        ' The value goes through the db property and not into _db directly, so the setter also
        ' builds the resources from the new connection.
        db = db_
    End Sub

    ''' <summary>Setting the connection also reads the resources (ZI_RECURSOS) through it.</summary>
    Public Property db As SW.__DB
        Get
            Return _db
        End Get
        Set(value As SW.__DB)
            _db = value
            ' The resources are rebuilt each time the connection is set. Setting Nothing clears
            ' them as well, so recursos always belongs to the current db.
            recursos = If(value Is Nothing, Nothing, New __Recursos(value))
        End Set
    End Property

    Public Property recursos As __Recursos

    Public Function Add(ByVal Informe As __Informe) As __Informe
        ' Queued reports have no key, so the same report can be queued twice. They are reached
        ' only by position or by enumeration.
        Return Agregar(Informe, "")
    End Function
End Class

''' <summary>A text style of ZI_ESTILOS: a font by name, size and look.</summary>
Public Class __Estilo
    Public Property Estilo As String
    Public Property Nombre As String
    Public Property Fuente As String
    Public Property Tamano As Double
    Public Property Negrita As Boolean
    Public Property Cursiva As Boolean
    Public Property Subrayada As Boolean

    ''' <summary>
    ''' DimeFuente combines the style flags with Or. For example, Negrita and Subrayada together
    ''' give Bold Or Underline, and no flags give Regular.
    ''' </summary>
    Public Function DimeFuente() As Font
        Dim Estilo As FontStyle = FontStyle.Regular
        If Negrita Then Estilo = Estilo Or FontStyle.Bold
        If Cursiva Then Estilo = Estilo Or FontStyle.Italic
        If Subrayada Then Estilo = Estilo Or FontStyle.Underline
        ' An empty or Nothing Fuente falls back to Arial, and a Tamano of 0 or less falls back to
        ' 10. A style of Times with size 0 therefore prints as Times 10, and each call creates a
        ' new Font.
        Return New Font(If(Fuente = "", "Arial", Fuente), CSng(If(Tamano > 0, Tamano, 10)), Estilo)
    End Function
End Class

''' <summary>The styles of a report and the common ones (-TODOS-), the report's read first.</summary>
Public Class ColEstilos
    Inherits ColBase(Of __Estilo)

    Public Function Add(ByVal Nombre As String, ByVal Fuente As String, ByVal Tamano As Double, ByVal Negrita As Boolean, ByVal Cursiva As Boolean,
                        ByVal Subrayada As Boolean, ByVal Estilo As String, ByVal Clave As String) As __Estilo
        Return Agregar(New __Estilo With {.Nombre = Nombre, .Fuente = Fuente, .Tamano = Tamano, .Negrita = Negrita, .Cursiva = Cursiva,
                                          .Subrayada = Subrayada, .Estilo = Estilo}, Clave)
    End Function

    ''' <summary>
    ''' Gives Fuente the font of the style; an object with no style, or a style that isn't
    ''' defined, prints in the default font (Arial 10).
    ''' </summary>
    Public Function AplicarEstilo(ByVal Estilo As String, ByRef Fuente As Font) As Boolean
        ' The search runs in insertion order, so the first style added with that name wins, and
        ' the report's styles are added before the common ones. The match ignores case, and an
        ' empty or Nothing Estilo never matches anything.
        Dim Encontrado As __Estilo = Me.FirstOrDefault(Function(e) Estilo <> "" AndAlso String.Equals(e.Estilo, Estilo, StringComparison.OrdinalIgnoreCase))
        ' Fuente is always set, even when no style is found.
        Fuente = If(Encontrado Is Nothing, New Font("Arial", 10), Encontrado.DimeFuente)
        ' The return value only says whether a defined style was found.
        Return Encontrado IsNot Nothing
    End Function
End Class

''' <summary>A table of the report's data (ZI_TABLAS): name, alias and its relation to the others.</summary>
Public Class __Tabla
    Public Property Tabla As String
    Public Property [Alias] As String
    Public Property Relacion As String
End Class

Public Class ColTablas
    Inherits ColBase(Of __Tabla)

    Public Function Add(ByVal Tabla As String, ByVal [Alias] As String, ByVal Relacion As String, ByVal Clave As String) As __Tabla
        ' Clave is both the collection key and the name by which the table is looked up later.
        Return Agregar(New __Tabla With {.Tabla = Tabla, .Alias = [Alias], .Relacion = Relacion}, Clave)
    End Function
End Class

''' <summary>
''' A section of a report (ZI_SECCIONES): where it prints (Paginas P first page, T every page, N
''' body, U end, S subsection), its query and its objects.
''' </summary>
Public Class __Seccion
    Public Property Nombre As String
    Public Property OrdenSeccion As Integer
    ''' <summary>
    ''' Paginas holds one of the letters P, T, N, U or S given in the class summary.
    ''' </summary>
    Public Property Paginas As String
    Public Property Lineas As Boolean
    Public Property Salto_Linea As Double
    Public Property Incr_X As Double
    Public Property X_Ini As Double
    Public Property Y_Ini As Double
    Public Property X_Max As Double
    Public Property Y_Max As Double
    Public Property Campos As String
    Public Property Tablas As String
    Public Property Relacion As String
    Public Property Condicion As String
    Public Property Agrupacion As String
    Public Property SqlOrden As String
    ''' <summary>
    ''' SubSeccion1 to SubSeccion5 go with VarS1 to VarS5 and with SS1OmitirCondi to SS5OmitirCondi.
    ''' Each triple describes one subsection.
    ''' </summary>
    Public Property SubSeccion1 As Integer
    Public Property VarS1 As String
    Public Property SubSeccion2 As Integer
    Public Property VarS2 As String
    Public Property SubSeccion3 As Integer
    Public Property VarS3 As String
    Public Property SubSeccion4 As Integer
    Public Property VarS4 As String
    Public Property SubSeccion5 As Integer
    Public Property VarS5 As String
    Public Property Ch_Distinct As Boolean
    Public Property Lin_Salta_Pag As Integer
    Public Property Seccion As Integer
    Public Property Salto_Pag As Integer
    Public Property CampoUnico As String
    Public Property PreguntarColumnaIni As Boolean
    Public Property PreguntarLineaIni As Boolean
    Public Property TipoCoordenadas As String
    Public Property SubInforme As String
    Public Property VarSubInforme As String
    Public Property SS1OmitirCondi As Boolean
    Public Property SS2OmitirCondi As Boolean
    Public Property SS3OmitirCondi As Boolean
    Public Property SS4OmitirCondi As Boolean
    Public Property SS5OmitirCondi As Boolean
    Public Property ISql As String
    Public Property OmitirCondicion As Boolean
    Public Property Incr_Y_Ini As Double
    ''' <summary>
    ''' Clave repeats the collection key of the section, in the form "S" followed by its number.
    ''' </summary>
    Public Property Clave As String
    ''' <summary>
    ''' Each section creates and owns its own object collection, which starts empty when the section
    ''' is built.
    ''' </summary>
    Public Property ColObjetos As New ColObjetos
End Class

Public Class ColSecciones
    Inherits ColBase(Of __Seccion)

    Public Function Add(ByVal Nombre As String, ByVal OrdenSeccion As Integer, ByVal Paginas As String, ByVal Lineas As Boolean, ByVal Salto_Linea As Double,
                        ByVal Incr_X As Double, ByVal X_Ini As Double, ByVal Y_Ini As Double, ByVal X_Max As Double, ByVal Y_Max As Double,
                        ByVal Campos As String, ByVal Tablas As String, ByVal Relacion As String, ByVal Condicion As String, ByVal Agrupacion As String, ByVal Orden As String,
                        ByVal SS1 As Integer, ByVal SS1_V As String, ByVal SS2 As Integer, ByVal SS2_V As String, ByVal SS3 As Integer, ByVal SS3_V As String,
                        ByVal SS4 As Integer, ByVal SS4_V As String, ByVal SS5 As Integer, ByVal SS5_V As String,
                        ByVal Distinct As Boolean, ByVal LinSaltaPag As Boolean, ByVal Seccion As Integer, ByVal SaltoPag As Integer, ByVal CampoUnico As String,
                        ByVal PreguntarColumna As Boolean, ByVal PreguntarLinea As Boolean, ByVal TipoCoordenadas As String, ByVal SubInforme As String, ByVal VarSubInforme As String,
                        ByVal SS1Omitir As Boolean, ByVal SS2Omitir As Boolean, ByVal SS3Omitir As Boolean, ByVal SS4Omitir As Boolean, ByVal SS5Omitir As Boolean,
                        ByVal ISql As String, ByVal OmitirCondicion As Boolean, ByVal IncrYIni As Double, ByVal Clave As String) As __Seccion
        ' The section is stored under Clave, and the same text is kept in its Clave property.
        Return Agregar(New __Seccion With {
            .Nombre = Nombre, .OrdenSeccion = OrdenSeccion, .Paginas = Paginas, .Lineas = Lineas, .Salto_Linea = Salto_Linea, .Incr_X = Incr_X,
            .X_Ini = X_Ini, .Y_Ini = Y_Ini, .X_Max = X_Max, .Y_Max = Y_Max, .Campos = Campos, .Tablas = Tablas, .Relacion = Relacion,
            .Condicion = Condicion, .Agrupacion = Agrupacion, .SqlOrden = Orden,
            .SubSeccion1 = SS1, .VarS1 = SS1_V, .SubSeccion2 = SS2, .VarS2 = SS2_V, .SubSeccion3 = SS3, .VarS3 = SS3_V,
            .SubSeccion4 = SS4, .VarS4 = SS4_V, .SubSeccion5 = SS5, .VarS5 = SS5_V, .Ch_Distinct = Distinct, .Lin_Salta_Pag = LinSaltaPag,
            .Seccion = Seccion, .Salto_Pag = SaltoPag, .CampoUnico = CampoUnico, .PreguntarColumnaIni = PreguntarColumna,
            .PreguntarLineaIni = PreguntarLinea, .TipoCoordenadas = TipoCoordenadas, .SubInforme = SubInforme, .VarSubInforme = VarSubInforme,
            .SS1OmitirCondi = SS1Omitir, .SS2OmitirCondi = SS2Omitir, .SS3OmitirCondi = SS3Omitir, .SS4OmitirCondi = SS4Omitir,
            .SS5OmitirCondi = SS5Omitir, .ISql = ISql, .OmitirCondicion = OmitirCondicion, .Incr_Y_Ini = IncrYIni, .Clave = Clave}, Clave)
    End Function
End Class

''' <summary>The objects of a section, in print order.</summary>
Public Class ColObjetos
    Inherits ColBase(Of __Objeto)

    Public Function Add(ByVal Informe As __Informe, ByVal Seccion As Integer, ByVal Objeto As Integer, ByVal Tipo As String, ByVal Valor As String,
                        ByVal Formato As String, ByVal Estilo As String, ByVal Sql As String, ByVal Long_cm As Double, ByVal Alineacion As String,
                        ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal Orden As Integer, ByVal Grosor As Integer,
                        ByVal OmitirCero As Boolean, ByVal Color As Integer, ByVal ColorNeg As Integer, ByVal DespSubSeccion As Boolean, ByVal CondImpr As String,
                        ByVal Ajustar As Boolean, ByVal Copia As String, ByVal MultiLinea As Boolean, ByVal SoloPrimeraLinea As Boolean, ByVal SoloUltimaLinea As Boolean,
                        ByVal Variable As String, ByVal Giro As Double, ByVal IncYPantalla As Double, ByVal YMax As Double, ByVal NoIncrementaY As Boolean,
                        ByVal PrimeraLineaDeLaPagina As Boolean, ByVal Clave As String) As __Objeto
        ' The report, section number and object number go to the __Objeto constructor. The other
        ' values are set afterwards through the initializer.
        Return Agregar(New __Objeto(Informe, Seccion, Objeto) With {
            .Tipo = Tipo, .Valor = Valor, .Formato = Formato, .Estilo = Estilo, .Sql = Sql, .Long_cm = Long_cm, .Alineacion = Alineacion,
            .X1 = X1, .Y1 = Y1, .X2 = X2, .Y2 = Y2, .Orden = Orden, .Grosor = Grosor, .Omitir_Cero = OmitirCero, .ColorObjeto = Color,
            .Color_Neg = ColorNeg, .Desp_SubSeccion = DespSubSeccion, .Cond_Impr = CondImpr, .Ajustar = Ajustar, .Copia = Copia,
            .MultiLinea = MultiLinea, .SoloPrimeraLinea = SoloPrimeraLinea, .SoloUltimaLinea = SoloUltimaLinea, .Variable = Variable,
            .Giro = Giro, .IncYpantalla = IncYPantalla, .Ymax = YMax, .NoIncrementaY = NoIncrementaY,
            .PrimeraLineaDeLaPagina = PrimeraLineaDeLaPagina}, Clave)
    End Function

    ''' <summary>
    ''' The number of the object under the point (report coordinates, with its screen Y shift), 0
    ''' when none; the one drawn last wins. Its type and its position come back too.
    ''' </summary>
    Public Function DimeObjeto(ByVal X As Double, ByVal Y As Double, Optional ByRef Tipo As String = "", Optional ByRef Indice As Integer = 0) As Integer
        ' Margen widens the hit box by 0.1 report units on every side. This lets a line with Y1 =
        ' Y2 still be picked, with a height of 0.2.
        Const Margen As Double = 0.1
        ' The ByRef outputs are reset first, so a miss returns Tipo "" and Indice 0.
        Indice = 0 : Tipo = ""
        ' The loop goes from the last position down to the first, so when objects overlap, the one
        ' added later (drawn last) is found first.
        For I As Integer = Count To 1 Step -1
            With Item(I)
                ' Min and Max make the box work whichever corner X1/Y1 is. For example, X1=5,
                ' X2=2, Y1=1, Y2=1.5 and IncYpantalla=3 give a hit for X from 1.9 to 5.1 and Y
                ' from 3.9 to 4.6.
                If X >= Math.Min(.X1, .X2) - Margen AndAlso X <= Math.Max(.X1, .X2) + Margen AndAlso
                   Y >= Math.Min(.Y1, .Y2) + .IncYpantalla - Margen AndAlso Y <= Math.Max(.Y1, .Y2) + .IncYpantalla + Margen Then
                    ' Indice is the position inside this collection, which is what Item and Remove
                    ' take.
                    Indice = I
                    Tipo = .Tipo
                    ' The returned value is the object's own number, not its position in the
                    ' collection.
                    Return .Objeto
                End If
            End With
        Next
        Return 0
    End Function

    ''' <summary>Moves every selected object; False when one of them can't be saved.</summary>
    Public Function DesplazarSeleccion(ByVal IncX As Double, ByVal IncY As Double) As Boolean
        Dim Correcto As Boolean = True
        For Each Obj As __Objeto In Me
            ' A failure does not stop the loop, so the remaining selected objects still move. One
            ' failure makes the whole result False.
            If Obj.Seleccionado AndAlso Not Obj.Desplazar(IncX, IncY, 0) Then Correcto = False
        Next
        Return Correcto
    End Function
End Class
