' Opens a listing chosen by its display text and tag in a grid, or in a pivot grid when Posx is
' set. For Lineas listings the parent form adjusts the SQL first, then the call goes to the grid
' manager with a name built from the type.
Imports SL
Imports DorraLor

Namespace StrTrazabilidad.StrT
Public Class Listados

    Public Shared Function ImprimirListado_____(ByVal listado As String, ByVal tag As String, ByVal formPadre As Form) As Boolean
        Dim codigo As String = SL.Datos.VCad(listado, " - ")
        ' In VB, comparing a String to Nothing with = is also true for an empty string, so both
        ' abort with False.
        If codigo = Nothing Then Return False

        Dim tipoListado As CalriRia.__Core.__Herramientas.__Listados.Tipos = _ST.Core.Herramientas.Listados.DimeTipo(tag)

        Dim Posx As Boolean
        '#################################################################
        Dim sql = ""
        Dim CriterioAux = ""
        Select Case tipoListado
            Case CalriRia.__Core.__Herramientas.__Listados.Tipos.Lineas
                ' For Lineas listings, formPadre must be an XF_MRP, or the cast or the following
                ' call throws.
                Dim form = CType(formPadre, XF_MRP)
                form.CorrigeSqlListadoLineaActual(sql, CriterioAux)
            Case Else
        End Select
        '#################################################################
        If formPadre IsNot Nothing Then
            ' Only an MDI container is passed on as parent, so the grid opens without a parent
            ' from any other form.
            If formPadre.IsMdiContainer = False Then formPadre = Nothing
        End If
        If Posx = True Then
            __XtraPivotGrid.__MostrarPivotGrid(listado, sql, CType(_Sesion.Db, __DB).TipoConexion, CType(_Sesion.Db, __DB).CnxCadena _
                                                     , "StrT_BI_" & tipoListado.ToString _
                                                     , codigo, formPadre, True, True)
        Else
            ' The type name is appended to the prefix, so a Lineas listing uses "StrT_Lineas".
            XtraGridManager.MostrarGrid_Listado(listado, sql, "" _
                                                              , _Sesion.Db, "" _
                                                              , "StrT_" & tipoListado.ToString _
                                                              , codigo, False _
                                                              , formPadre)

        End If
        Return True

    End Function


End Class
End Namespace
