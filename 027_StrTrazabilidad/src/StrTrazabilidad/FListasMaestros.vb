Namespace StrTrazabilidad
    ' Master lists opened from the menus, written in their plainest form on FListaDatos: the table's
    ' rows, and with Tabla set, new, edit and delete through SW.FEdRegistro.

    ''' <summary>Lots (TbPartidas): code, description and their closing, end and cancellation dates.</summary>
    Public Class FPartidas
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Partidas", "SELECT CODIGO,DESCRIPCION,FechaCierre,FechaFin,FechaAnulacion FROM TbPartidas ORDER BY CODIGO")
            Tabla = "TbPartidas"
        End Sub
    End Class

    ''' <summary>The currencies (T_Monedas of the system database) and their exchange rates.</summary>
    Public Class FMonedas
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Monedas", "SELECT Moneda,Nombre,Abreviatura,CodigoIso,CambioEur,CambioPts,FechaCambio,FormatoImportes,FormatoPrecios FROM T_Monedas ORDER BY Moneda")
            Tabla = "T_Monedas"
        End Sub
        Protected Overrides Sub Preparar()
            Db = _ST.Core.dbComunes
        End Sub
    End Class

    ''' <summary>The forms of payment (TB_FPAGO).</summary>
    Public Class FFormasPago
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Formas de pago", "SELECT * FROM TB_FPAGO")
            Tabla = "TB_FPAGO"
        End Sub
    End Class

    ''' <summary>The label definitions (TB_ETIQUETAS): code, description, file and content.</summary>
    Public Class FEtiquetas
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Etiquetas", "SELECT COD_ETIQUETA,DESCRIPCION,archivo,Contenido,UltimoUso FROM TB_ETIQUETAS WHERE FechaAnulacion IS NULL ORDER BY COD_ETIQUETA")
            Tabla = "TB_ETIQUETAS"
            ' A new label is defined in the labels master's own window (028 frmEtiqueta).
            Nuevo = Function() _ST.Core.Empresa.Etiquetas.WinPantallaNuevo() = DialogResult.OK
        End Sub
    End Class

    ''' <summary>The code equivalences (TB_EQUIVALENCIAS_LIN): each equivalence's initial and final codes.</summary>
    Public Class FEquivalencias
        Inherits FListaDatos
        Private ReadOnly TEquivalencia As TextBox
        Public Sub New()
            Text = "Equivalencias"
            TEquivalencia = NuevoFiltro("Equivalencia")
            Nuevo = Function()
                        Dim eq = TEquivalencia.Text, ini = "", fin = ""
                        If eq = "" AndAlso Not SW.Util.StrInputBox("Equivalencia", eq) Then Return False
                        If Not SW.Util.StrInputBox("Código inicial", ini) OrElse Not SW.Util.StrInputBox("Código final", fin) Then Return False
                        If ConsultaValor(Db, "SELECT EQUIVALENCIA FROM TB_EQUIVALENCIAS_CAB WHERE EQUIVALENCIA=@p0", eq) Is Nothing Then
                            EjecutarParam(Db, "INSERT INTO TB_EQUIVALENCIAS_CAB (EQUIVALENCIA) VALUES (@p0)", eq)
                        End If
                        EjecutarParam(Db, "INSERT INTO TB_EQUIVALENCIAS_LIN (EQUIVALENCIA,CODIGO_INI,CODIGO_FIN) VALUES (@p0,@p1,@p2)", eq, ini, fin)
                        Return True
                    End Function
        End Sub
        Protected Overrides Sub Preparar()
            Consulta("SELECT EQUIVALENCIA,CODIGO_INI,CODIGO_FIN FROM TB_EQUIVALENCIAS_LIN", "EQUIVALENCIA,CODIGO_INI", ("EQUIVALENCIA=?", TEquivalencia.Text))
        End Sub
    End Class

    ''' <summary>The parameters of the program (TB_CONFIG): value, type and description of each, by profile, user or workstation.</summary>
    Public Class FParametros
        Inherits FListaDatos
        Private ReadOnly TParametro As TextBox
        Public Sub New()
            Text = "Parametrización"
            TParametro = NuevoFiltro("Parámetro", 160)
            Nuevo = Function()
                        Dim p = TParametro.Text, v = ""
                        If p = "" AndAlso Not SW.Util.StrInputBox("Parámetro", p) Then Return False
                        If Not SW.Util.StrInputBox("Valor de " & p, v, False, False, "", True) Then Return False
                        ' "*": for every profile, user and workstation, as ParametroConfiguracion reads it.
                        Dim n = EjecutarParam(Db, "UPDATE TB_CONFIG SET Valor=@p1 WHERE Parametro=@p0 AND Perfil='*' AND Usuario='*' AND Puesto='*'", p, v)
                        If n = 0 Then EjecutarParam(Db, "INSERT INTO TB_CONFIG (Parametro,Valor,Perfil,Usuario,Puesto) VALUES (@p0,@p1,'*','*','*')", p, v)
                        Return True
                    End Function
        End Sub
        Protected Overrides Sub Preparar()
            Consulta("SELECT Parametro,Valor,Tipo,DESCRIPCION,Perfil,Usuario,Puesto FROM TB_CONFIG", "Parametro", ("Parametro LIKE ?", If(TParametro.Text = "", "", "%" & TParametro.Text & "%")))
        End Sub
    End Class

    ''' <summary>The quality programme of cattle slaughter (MV_Calidad).</summary>
    Public Class FMatVProgramaCalidad
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Programa de calidad", "SELECT * FROM MV_Calidad")
            Tabla = "MV_Calidad"
        End Sub
    End Class

    ''' <summary>The cattle classifications of the company (MV_Clasificacion).</summary>
    Public Class FMatVClasificacionEvdebex
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Definición de clasificaciones", "SELECT * FROM MV_Clasificacion")
            Tabla = "MV_Clasificacion"
        End Sub
    End Class

    ''' <summary>The slaughter data of a third party (TB_TERC_MATANZA).</summary>
    Public Class FTercerosMatanza
        Inherits FListaDatos
        Public _CodTercero As String = ""
        Public Sub New()
            Text = "Datos de matanza del tercero"
            Tabla = "TB_TERC_MATANZA"
        End Sub
        Protected Overrides Sub Preparar()
            Text = "Datos de matanza de " & _CodTercero
            Consulta("SELECT * FROM TB_TERC_MATANZA", "", ("COD_TERCERO=?", _CodTercero))
        End Sub
    End Class

    ''' <summary>The transport control sheets (DocControlTte); a double click opens one.</summary>
    Public Class FAlbVHojaControlTteLista
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Hojas de control de transporte", "SELECT * FROM DocControlTte ORDER BY Id DESC")
            AddHandler Grid.CellDoubleClick, Sub()
                                                 Dim r = FilaActual
                                                 If r IsNot Nothing Then StrT.Doc.AlbV.ControlTte.PantallaEditar(SL.__DB.__A_Integer(r(0)))
                                             End Sub
        End Sub
    End Class

    ''' <summary>A transport control sheet (DocControlTte) and the delivery notes it covers.</summary>
    Public Class FAlbVHojaControlTte
        Inherits FListaDatos
        Public z_Id As Integer
        Public Sub New()
            Text = "Hoja de control de transporte"
            Tabla = "DocControlTte"
        End Sub
        Protected Overrides Sub Preparar()
            Text = "Hoja de control de transporte " & z_Id
            Consulta("SELECT * FROM DocControlTte", "", ("Id=?", z_Id))
        End Sub
    End Class

    ''' <summary>The theoretical yields (escandallos) of the articles: the pieces each raw material gives and their share.</summary>
    Public Class FEscandalloTeorico
        Inherits FListaDatos
        Public Sub New()
            MyBase.New("Escandallos teóricos", "SELECT * FROM TB_ART_TIPOS_ESCANDALLO")
            Tabla = "TB_ART_TIPOS_ESCANDALLO"
        End Sub
    End Class
End Namespace
