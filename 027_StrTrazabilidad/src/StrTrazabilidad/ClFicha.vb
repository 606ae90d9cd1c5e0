' Loads, saves and lays out one record whose editor lines come from UT_FichasLin rows. The
' constructor reads the header through ClFichas, and Grabar inserts it or updates it, writing the
' DevExpress layout to an XML file only on update. ActualizarControles sizes the LayoutControl
' from expressions evaluated against its parent. It then either rebuilds groups and editors from
' the rows or, once the layout holds more than four controls, only refreshes the existing editors'
' values. GeneraControl turns each row into an editor after substituting date, session, company
' and user variables into its value.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports StrExtensiones.Extensiones
Imports NorsaNia
Imports SW
Imports SL
Imports System.Xml

Namespace StrTrazabilidad
Public Class ClFicha
    Friend Fichas As ClFichas
    Private _EsNuevo As Boolean

    Public Property Ficha As String
    Public Property Nombre As String
    Public Property Tipo As String
    ''' <summary>
    ''' Size and position fields hold expressions, not numbers; they are resolved against a parent
    ''' control by Width, Height and sh_Location.
    ''' </summary>
    Public Property sWidth As String = ""
    Public Property sHeight As String = ""
    Public Property sPosicion_X As String = ""
    Public Property sPosicion_Y As String = ""

    Public Property DatosCargados As Boolean
    Public Property Anchor As AnchorStyles

    ReadOnly Property ArchivoLayout As String
        Get
            ' A record not yet in the database has no layout file, so RestaurarLayout,
            ' GuardarLayout and EliminarLayout do nothing until it is inserted. For Tipo "A" and
            ' Ficha "01" the file is Ficha_A_01.xml in the application directory.
            If _EsNuevo Then Return "" Else Return My.Application.Info.DirectoryPath & "\Ficha_" & Tipo & "_" & Ficha & ".xml"
        End Get
    End Property

    Friend ReadOnly Property EsNuevo As Boolean
        Get
            Return _EsNuevo
        End Get
    End Property

    Function Mostrar() As Boolean
        Try
            Dim F As New XF_Fichas
            F.z_Ficha = Me
            F.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function


    Function Grabar(Optional Layout As LayoutControl = Nothing) As Boolean
        Try
            ' Two parallel arrays of eight entries (indices 0 to 7); each column name sits at the
            ' same index as its value.
            Dim aCampo(7) As String
            Dim aValor(7) As Object
            aCampo(0) = "Ficha" : aValor(0) = Ficha
            aCampo(1) = "Nombre" : aValor(1) = Nombre
            aCampo(2) = "Tipo" : aValor(2) = Tipo
            aCampo(3) = "Tama_Ancho" : aValor(3) = sWidth
            aCampo(4) = "Tama_Alto" : aValor(4) = sHeight
            aCampo(5) = "Posicion_X" : aValor(5) = sPosicion_X
            aCampo(6) = "Posicion_Y" : aValor(6) = sPosicion_Y
            ' Anchor is stored as its integer value and read back with CInt in CargarDatos.
            aCampo(7) = "Anchor" : aValor(7) = CInt(Anchor)


            If _EsNuevo Then
                'Si es nuevo voy a añadir
                Fichas.Nuevo(aCampo, aValor, Nothing)
                ' Clearing the flag makes ArchivoLayout return a path from now on, but the layout
                ' is only written by a later call that takes the update branch.
                _EsNuevo = False
                Return True
            Else
                'Si lo he cargado previamente lo actualizo
                If Fichas.Actualizar(Ficha, aCampo, aValor, Nothing, "", False, False, True) Then
                    GuardarLayout(Layout)
                    Return True
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function CargarDatos() As Boolean
        ' A missing row marks the object as new, so the next Grabar inserts instead of updating.
        Dim DR As DataRow : DR = Fichas.Registro_C(Fichas.Condicion(Ficha))
        If DR IsNot Nothing Then
            Nombre = DR("Nombre").ToString
            Tipo = DR("Tipo").ToString
            ' Sizes are written through the backing fields; the result is the same as using sWidth
            ' and sHeight.
            _sWidth = DR("Tama_Ancho").ToString
            _sHeight = DR("Tama_Alto").ToString
            sPosicion_X = DR("Posicion_X").ToString
            sPosicion_Y = DR("Posicion_Y").ToString
            ' A null Anchor makes CInt throw, which the constructor's handler reports.
            Anchor = CInt(DR("Anchor"))
            _EsNuevo = False
            DatosCargados = True
            Return True
        Else
            _EsNuevo = True
        End If
    End Function

    Friend Sub New(conexion_ As __Conexion, CodigoFicha As String)
        Try
            ' Conexion must be set before ClFichas is built, since the table object is created
            ' from it.
            Conexion = conexion_
            Fichas = New ClFichas(Conexion)
            Ficha = CodigoFicha
            ' An empty code is new from the start; CargarDatos still runs and keeps it new if no
            ' row matches.
            If Ficha = "" Then _EsNuevo = True
            CargarDatos()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Friend Property Conexion As __Conexion

    Private ReadOnly Property Db As SW.__DB
        Get
            Return Conexion.Db(NorsaNia.__Conexion.BasesDeDatos.Empresa)
        End Get
    End Property
    Friend Function SqlLineas() As String
        If Ficha <> "" Then
            Dim Sql As String
            Sql = "SELECT * FROM UT_FichasLin"
            Sql = Sql & " WHERE Ficha=" & Db.SQL.PonComillas(Ficha)
            ' Ordering by GRUPO first keeps each group's rows together, which ActualizarControles
            ' relies on to open each group only once.
            Sql = Sql & " ORDER BY GRUPO,ORDEN,LINEA"
            Return Sql
        End If
        Return ""
    End Function
    Friend Function DtLineas() As DataTable
        If Ficha = "" Then Return Nothing
        ' With no code there is no query; ActualizarControles substitutes an empty table for the
        ' Nothing returned here.
        Return Db.DataTable(SqlLineas, Nothing, "Table", False)
    End Function
    Default ReadOnly Property Width(Padre As Control) As Integer
        Get
            Dim s As String = _sWidth
            ' Case-sensitive: only uppercase W and H are replaced. With a parent 800 wide, "W-20"
            ' becomes "800-20" and gives 780.
            s = s.Replace("W", Padre.Width.ToString)
            s = s.Replace("H", Padre.Height.ToString)
            Return A_Integer(s)
        End Get
    End Property
    ReadOnly Property Height(Padre As Control) As Integer
        Get
            Dim s As String = _sHeight
            s = s.Replace("W", Padre.Width.ToString)
            s = s.Replace("H", Padre.Height.ToString)
            Return A_Integer(s)
        End Get
    End Property

    ''' <summary>
    ''' Sizes and positions are expressions once W, H, w and h are replaced ("800-20" gives 780);
    ''' text that is no expression, such as a half-typed one, gives 0.
    ''' </summary>
    Private Shared Function A_Integer(s As String) As Integer
        Try
            Return CInt(New DataTable().Compute(s, ""))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Function Location(Padre As Control) As Point
        ' The computed width and height are passed so that w and h in the position expressions
        ' refer to the layout's own size.
        Return sh_Location(Padre, Width(Padre), Height(Padre), sPosicion_X, sPosicion_Y)
    End Function
    Function Situar(Layout As LayoutControl) As Boolean
        With Layout
            ' Size is set before Location, which recomputes the same width and height to place the
            ' layout.
            .Width = Width(Layout.Parent)
            .Height = Height(Layout.Parent)
            .Location = Location(Layout.Parent)
            .Anchor = Anchor
            Return True
        End With
    End Function

    Dim _Actualizando As Boolean
    Function ActualizarControles(Layout As LayoutControl) As Boolean
        ' Guards against re-entry, since resizing and clearing the layout can raise events that
        ' call back here; the Finally block always resets the flag.
        If _Actualizando Then Return True
        Try
            _Actualizando = True
            If Layout Is Nothing Then Return False
            ' BeginUpdate is paired with the EndUpdate in Finally, so the early returns below
            ' still resume painting.
            Layout.BeginUpdate()
            Dim cPadre As Control : cPadre = Layout.Parent

            If Not Layout.Visible Then Return True

            'Se salva layout. Si hay más de 4 salvados no se sobreescribe
            Dim YaSalvado As Boolean
            YaSalvado = False
            ' More than four controls is taken to mean the layout is already built, so its
            ' structure is kept and only values change.
            If Layout.Controls.Count > 4 Then YaSalvado = True

            Situar(Layout)

            If Not YaSalvado Then
                ' Walks backwards so removing items does not shift the indexes still to be
                ' visited.
                For n As Integer = Layout.Controls.Count - 1 To 0 Step -1
                    If Layout.Controls(n).Name Like "StrControl_*" Then
                        Layout.Controls.Remove(Layout.Controls(n))
                    End If
                Next
                For n As Integer = Layout.Root.Items.Count - 1 To 0 Step -1
                    If TypeOf Layout.Root.Items(n) Is LayoutControlGroup Then
                        Layout.Root.Remove(Layout.Root.Items(n))
                    End If
                Next
            End If

            Dim Grupo As String
            ' A sentinel no real group is expected to match, so the first row always opens a
            ' group.
            Grupo = "xxxxxxxxxxxxxxxxxx_"
            Dim CtrPadre As LayoutControlGroup : CtrPadre = Nothing
            For Each DR As DataRow In If(DtLineas(), New DataTable).Rows
                Dim sGrupo As String
                sGrupo = DR("Grupo").ToString
                If sGrupo <> Grupo Then
                    'Es un nuevo grupo
                    If Not YaSalvado Then
                        ' A finished group is added to Root only when the next one starts; the
                        ' last group is added after the loop.
                        If CtrPadre IsNot Nothing Then Layout.Root.AddGroup(CtrPadre)
                        CtrPadre = New LayoutControlGroup
                        CtrPadre.Text = sGrupo
                        CtrPadre.Name = "GROUP_" & sGrupo
                    End If
                    Grupo = sGrupo
                End If
                Dim Titulo As String
                Titulo = DR("Titulo").ToString
                Dim Nombre As String
                Nombre = DR("Nombre").ToString
                If Titulo = "" Then Titulo = Nombre
                Dim Editor As String
                Editor = DR("Control").ToString
                Dim Valor As String
                Valor = DR("Valor").ToString
                Dim Linea As Integer
                Linea = SL.__DB.__A_Integer(DR("Linea"))
                Dim Enabled As Boolean
                Enabled = SL.__DB.__A_Boolean(DR("Enabled"))


                If YaSalvado Then
                    'El layoutControl ya está previamente salvado
                    Dim oExisteControl As Control
                    ' Editors created by GeneraControl are named "StrControl_" plus the line
                    ' number, which is what this lookup finds.
                    oExisteControl = Layout.GetControlByName("StrControl_" & Linea.ToString)
                    GeneraControl(Linea, Editor, Valor, Enabled, oExisteControl)
                Else
                    'El layoutControl NO está previamente salvado
                    Dim UnControl As New LayoutControlItem


                    UnControl.Text = Titulo
                    ' The layout item is named after Nombre, while its inner editor is named after
                    ' Linea by GeneraControl.
                    UnControl.Name = "StrControl_" & Nombre
                    UnControl.Tag = SL.__DB.__A_Integer(DR("Linea"))

                    Dim oNuevoControl As Control
                    oNuevoControl = GeneraControl(Linea, Editor, Valor, Enabled, Nothing)

                    UnControl.Control = oNuevoControl
                    CtrPadre.AddItem(UnControl)
                End If
            Next
            If Not YaSalvado Then
                If CtrPadre IsNot Nothing Then Layout.Root.AddGroup(CtrPadre)
                ' The saved XML is applied after rebuilding, so stored positions and sizes
                ' override the default arrangement.
                RestaurarLayout(Layout)
            End If
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            If Layout IsNot Nothing Then Layout.EndUpdate()
            _Actualizando = False
        End Try
    End Function

    Private Function ReemplazarVariablesFechaNow(Texto As String) As String
        ' Fixed tokens are replaced first, so "{Now:SQL}" and "{Now:d}" never reach the generic
        ' loop below.
        Texto = Texto.Replace("{Now}", Format(Now, "G"))
        Texto = Texto.Replace("{Now:SQL}", Format(Now, "yyyyMMdd"))
        Texto = Texto.Replace("{Now:d}", Format(Now, "d"))
        Texto = Texto.Replace("{Now_d}", Format(Now, "d"))
        Texto = Texto.Replace("{Now_dd/MM/yyyy}", Format(Now, "d"))
        While InStr(Texto, "{Now:") > 0
            Dim sFormato As String
            ' Each pass replaces every occurrence of the first remaining {Now:...} token; the loop
            ' ends once none are left.
            sFormato = STR_TextoEntreTexto(Texto, "{Now:", "}", 0)
            Dim Formato As String
            Formato = sFormato
            Dim SqlWhere As String
            SqlWhere = Datos.VCad(Formato, ":")
            ' Formato is checked after Datos.VCad has run on it, and an empty result falls back to
            ' Format with an empty pattern.
            If Formato = "" Then
                Texto = Texto.Replace("{Now:" & sFormato & "}", Format(Now, ""))
            Else
                Texto = Texto.Replace("{Now:" & sFormato & "}", Format(Now, Formato))
            End If
        End While
        Return Texto
    End Function

    Shared Function ReemplazarVariablesDataRow(Texto As String, Prefijo As String, DR As DataRow) As String
        Try
            Dim it As Integer
            ' The cap of 1000 passes ends the loop with a message if a token is never removed.
            While InStr(Texto, "{" & Prefijo & ":") > 0
                it += 1
                If it > 1000 Then
                    MsgBox("Hay más de 1000 iteraciones reemplazando variables!!!")
                    Exit While
                End If
                Dim sFormato As String
                sFormato = STR_TextoEntreTexto(Texto, "{" & Prefijo & ":", "}", 0)
                ' With no row, tokens for this prefix are simply removed.
                If DR Is Nothing Then
                    Texto = Texto.Replace("{" & Prefijo & ":" & sFormato & "}", "")
                Else
                    Dim Formato As String
                    Formato = ""
                    Dim Campo As String
                    Campo = sFormato
                    If InStr(sFormato, ":") > 0 Then
                        Formato = sFormato
                        ' Campo takes what Datos.VCad returns, and Formato keeps what VCad leaves
                        ' in it.
                        Campo = Datos.VCad(Formato, ":")
                        If Formato <> "" Then
                            If Formato.Length > 1 Then
                                ' Surrounding quotes are stripped, so a format of "0.00" in quotes
                                ' (six characters) becomes 0.00.
                                If Formato.Substring(0, 1) = """" AndAlso Formato.Substring(Formato.Length - 1) = """" Then
                                    Formato = Formato.Substring(1, Formato.Length - 2)
                                End If
                            End If
                        End If
                    Else
                        Formato = ""
                        Campo = sFormato
                    End If
                    Dim ValorCampo As String = ""
                    ' A null field gives an empty string whatever the format.
                    If IsDBNull(DR(Campo)) Then
                        ValorCampo = ""
                    Else
                        If Formato = "" Then
                            ValorCampo = DR(Campo).ToString
                        Else
                            ValorCampo = Format(DR(Campo), Formato)
                        End If

                    End If
                    Texto = Texto.Replace("{" & Prefijo & ":" & sFormato & "}", ValorCampo)
                End If
            End While
            Return Texto
        Catch ex As Exception
            Util.MostrarError(ex, "")
            ' On any error the whole text is lost, not just the failing token.
            Return ""
        End Try

    End Function

    Private Function GeneraControl(Linea As Integer, Editor As String, ByVal Valor As String, Enabled As Boolean, ControlOriginal As Control) As Control
        Try
            Dim oControl As Control : oControl = ControlOriginal
            Dim Salvado As Boolean
            If ControlOriginal IsNot Nothing Then
                Salvado = True
            End If
            Dim Memo As Boolean

            ' MEMO shares the text branch with the memo flag forced on.
            If Editor.ToUpper = "MEMO" Then Memo = True : Editor = "TEXT"


            Valor = ReemplazarVariablesFechaNow(Valor)
            ' Plain "{Empresa}" needs its closing brace right after the name, so this does not
            ' touch "{Empresa:...}" tokens handled next.
            Valor = Valor.Replace("{IdSesion}", _ST.Core.IdSesion.ToString())
            Valor = Valor.Replace("{Usuario}", _ST.Core.Identificacion.Usuario.Codigo)
            Valor = Valor.Replace("{Puesto}", _ST.Core.Puesto)
            Valor = Valor.Replace("{NombreMaquina}", _ST.Core.NombreMaquina)
            Valor = Valor.Replace("{Empresa}", _ST.Core.Sistema.Empresa.Codigo)

            If InStr(Valor, "{Empresa:") > 0 Then
                Valor = ReemplazarVariablesDataRow(Valor, "Empresa", _ST.Empresa.DataRow(_ST.Core.Sistema.Empresa.Codigo))
            End If
            If InStr(Valor, "{Usuario:") > 0 Then
                Valor = ReemplazarVariablesDataRow(Valor, "Usuario", _ST.Seguridad.Usuario.DataRow(_ST.Usuario))
            End If


            ' SQL instructions are resolved last, so they see the already substituted values.
            Valor = _Sesion.Db.ReemplazaInstruccionesSql(Valor, 0)

            Select Case Editor.ToUpper
                Case "PICTURE"
                    Dim PicEdit As PictureEdit
                    If Salvado Then
                        PicEdit = CType(oControl, PictureEdit)
                    Else
                        PicEdit = New PictureEdit
                    End If
                    ' Valor lists candidate image paths separated by semicolons; a name without a
                    ' backslash is looked up in the application directory, and the first file
                    ' found is used.
                    Dim Imagenes() As String = Valor.Split(";"c)
                    For Each Imagen As String In Imagenes
                        If Not File.Exists(Imagen) Then
                            If InStr(Imagen, "\") = 0 Then Imagen = My.Application.Info.DirectoryPath & "\" & Imagen
                        End If
                        If File.Exists(Imagen) Then
                            Dim ImagenAnterior As Image = PicEdit.Image
                            PicEdit.Image = Image.FromFile(Imagen)
                            ' The old image is disposed only after the new one is assigned, so the
                            ' editor never holds a disposed image.
                            If ImagenAnterior IsNot Nothing Then ImagenAnterior.Dispose()
                            Exit For
                        End If
                    Next
                    oControl = PicEdit
                Case "DATE"
                    Dim DatEdit As DateEdit
                    If Salvado Then
                        DatEdit = CType(oControl, DateEdit)
                    Else
                        DatEdit = New DateEdit
                    End If
                    ' A value that is not a date leaves the editor's current date unchanged.
                    If IsDate(Valor) Then DatEdit.DateTime = CDate(Valor)
                    oControl = DatEdit
                Case "CALCEDIT"
                    If Not Salvado Then oControl = New CalcEdit
                    If IsNumeric(Valor) Then oControl.Text = Valor.ToString
                Case "CHECK"
                    Dim EdCheck As CheckEdit
                    If Salvado Then
                        EdCheck = CType(oControl, CheckEdit)
                    Else
                        EdCheck = New CheckEdit
                    End If
                    EdCheck.Checked = A_Boolean(Valor)
                    oControl = EdCheck
                Case "PASSWORD"
                    Dim Ed As TextEdit
                    If Salvado Then
                        Ed = CType(oControl, TextEdit)
                    Else
                        Ed = New TextEdit
                    End If
                    Ed.Text = Valor
                    Ed.Properties.PasswordChar = "*"c
                    oControl = Ed
                Case "COMBO"
                    Dim ComboEdit As ComboBoxEdit
                    If Salvado Then
                        ComboEdit = CType(oControl, ComboBoxEdit)
                    Else
                        ComboEdit = New ComboBoxEdit
                    End If
                    ComboEdit.Text = Valor
                    oControl = ComboEdit
                Case "LABEL"
                    If Not Salvado Then oControl = New LabelControl

                    oControl.Text = Valor
                Case Else
                    ' Long plain text (over 100 characters) is shown in a memo editor even when
                    ' TEXT was requested.
                    If Valor.Length > 100 Then Memo = True
                    If Memo Then
                        Dim EdMemo As MemoEdit
                        If Salvado Then
                            EdMemo = CType(oControl, MemoEdit)
                        Else
                            EdMemo = New MemoEdit
                        End If
                        EdMemo.EnterMoveNextControl = False
                        EdMemo.Text = Valor
                        oControl = EdMemo
                    Else
                        If Not Salvado Then oControl = New TextEdit
                        oControl.Text = Valor
                    End If
            End Select
            oControl.Enabled = Enabled
            ' Only new editors get their Tag and name; reused ones keep those set when they were
            ' created.
            If Not Salvado Then
                oControl.Tag = Linea
                oControl.Name = "StrControl_" & Linea.ToString
            End If
            Return oControl
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try

    End Function


    Function RestaurarLayout(Layout As LayoutControl) As Boolean
        Try
            Dim Ar As String : Ar = Me.ArchivoLayout
            If Ar <> "" Then
                If System.IO.File.Exists(Ar) Then
                    ' Restoring succeeds only when the record is saved and its file exists;
                    ' otherwise the rebuilt arrangement stays.
                    Layout.RestoreLayoutFromXml(Ar)
                    Return True
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Function GuardarLayout(Layout As LayoutControl) As Boolean
        If Layout IsNot Nothing Then
            Dim Ar As String : Ar = Me.ArchivoLayout
            If Ar <> "" Then
                ' Overwrites any previous file for this record.
                Layout.SaveLayoutToXml(Ar)
                Return True
            End If
        End If
    End Function

    Function EliminarLayout(Layout As LayoutControl) As Boolean
        Dim Ar As String : Ar = Me.ArchivoLayout
        If Ar <> "" Then
            If System.IO.File.Exists(Ar) Then
                IO.File.Delete(Ar)
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' W and H become the parent's width and height; lowercase w and h become the control's own
    ''' width and height. With parent width 800, control width 300 and sX "W-w", x is 800-300=500,
    ''' which right-aligns the control.
    ''' </summary>
    Public Shared Function sh_Location(Padre As Control, Ancho As Integer, Alto As Integer, sX As String, sY As String) As Point
        sX = sX.Replace("W", Padre.Width.ToString)
        sY = sY.Replace("W", Padre.Width.ToString)

        sX = sX.Replace("H", Padre.Height.ToString)
        sY = sY.Replace("H", Padre.Height.ToString)

        ' Replace is case-sensitive, so lowercase w and h are untouched by the earlier uppercase
        ' replacements and vice versa.
        sX = sX.Replace("w", Ancho.ToString)
        sY = sY.Replace("w", Ancho.ToString)

        sX = sX.Replace("h", Alto.ToString)
        sY = sY.Replace("h", Alto.ToString)

        Dim x As Integer, y As Integer
        x = A_Integer(sX)
        y = A_Integer(sY)
        Return New Point(x, y)

    End Function

End Class
End Namespace
