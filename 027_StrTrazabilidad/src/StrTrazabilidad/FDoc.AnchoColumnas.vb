' Saves and restores the widths of the line-grid columns of the document form, keeping one
' settings string for each document type. GrabarAnchosColumnasLineas writes every listed column as
' "NAME:width" pairs joined by "-", and ColocarAnchoColumnasLineas reads the same string back for
' the current z_Doc.Tipo. The column names in both methods must stay identical for the round trip
' to work. Both methods report errors through SW.Util.MostrarError and then return False.
Imports SW
Imports SL
Imports StrTrazabilidad.StrT

Namespace StrTrazabilidad
Partial Public Class FDoc
    Inherits System.Windows.Forms.Form

#Region " STR GR LINEAS "

    Private u As String

    ''' <summary>
    ''' Applies the saved widths for the current document type to StrGrLineas.StrGr. It returns True
    ''' when nothing is saved, and also when the saved text holds no usable pairs.
    ''' </summary>
    Private Function ColocarAnchoColumnasLineas() As Boolean
        Try
            Dim s_Anchos = ""
            ' A document type with no Case here keeps s_Anchos empty, so the grid keeps its
            ' current widths.
            Select Case z_Doc.Tipo
                Case Doc.TiposDocumentos.OfeC : s_Anchos = My.Settings.AnchoLineasOfeC
                Case Doc.TiposDocumentos.OfeV : s_Anchos = My.Settings.AnchoLineasOfeV
                Case Doc.TiposDocumentos.DepCli_E : s_Anchos = My.Settings.AnchoLineasDepC
                Case Doc.TiposDocumentos.DepCli_S : s_Anchos = My.Settings.AnchoLineasDepV
                Case Doc.TiposDocumentos.AlbC : s_Anchos = My.Settings.AnchoLineasAlbC
                Case Doc.TiposDocumentos.AlbV : s_Anchos = My.Settings.AnchoLineasAlbV
                Case Doc.TiposDocumentos.FraC : s_Anchos = My.Settings.AnchoLineasFraC
                Case Doc.TiposDocumentos.FraV : s_Anchos = My.Settings.AnchoLineasFraV
                Case Doc.TiposDocumentos.PedC : s_Anchos = My.Settings.AnchoLineasPedC
                Case Doc.TiposDocumentos.PedV : s_Anchos = My.Settings.AnchoLineasPedV
            End Select
            ' An empty setting means that no widths have been saved for this type yet. The loop is
            ' skipped, and the method still returns True.
            If s_Anchos <> "" Then
                ' Take the saved text "LINEA:40-ORDEN:25". Splitting on "-" gives "LINEA:40" and
                ' "ORDEN:25". Each piece carries the column name before the colon and the width
                ' after it.
                Dim s_Sp = s_Anchos.Split("-"c)
                For Each s_Col In s_Sp
                    ' The Select below compares s_Head with the names written by
                    ' GrabarAnchosColumnasLineas. The width comes from s_Col as it stands after
                    ' this call.
                    Dim s_Head = VCad(s_Col, ":")
                    ' A piece whose s_Col is not numeric is skipped, so a damaged entry leaves
                    ' that column unchanged and does not stop the loop.
                    If IsNumeric(s_Col) Then
                        ' A name with no matching Case is ignored. The order of the pairs does not
                        ' matter, because each name is matched on its own.
                        Select Case s_Head
                            Case "LINEA" : Me.StrGrLineas.StrGr.Columns(_ColLinea).Width = CInt(s_Col)
                            Case "ORDEN" : Me.StrGrLineas.StrGr.Columns(_ColOrden).Width = CInt(s_Col)
                            Case "BUSCAR" : Me.StrGrLineas.StrGr.Columns(_ColBuscar).Width = CInt(s_Col)
                            Case "CODIGO" : Me.StrGrLineas.StrGr.Columns(_ColCodigo).Width = CInt(s_Col)
                            Case "NOMBRE" : Me.StrGrLineas.StrGr.Columns(_ColNombre).Width = CInt(s_Col)
                            Case "ESTADO" : Me.StrGrLineas.StrGr.Columns(_ColEstado).Width = CInt(s_Col)
                            Case "MARCA" : Me.StrGrLineas.StrGr.Columns(_ColMarca).Width = CInt(s_Col)
                            Case "DESCRIPCION" : Me.StrGrLineas.StrGr.Columns(_ColDescripcion).Width = CInt(s_Col)
                            Case "UNIDADES" : Me.StrGrLineas.StrGr.Columns(_ColUnidades).Width = CInt(s_Col)
                            Case "TIPOUD" : Me.StrGrLineas.StrGr.Columns(_ColTipoUd).Width = CInt(s_Col)
                            Case "KG" : Me.StrGrLineas.StrGr.Columns(_ColKg).Width = CInt(s_Col)
                            Case "TIPOPRECIO" : Me.StrGrLineas.StrGr.Columns(_ColTipoPrecio).Width = CInt(s_Col)
                            Case "CANTIDAD" : Me.StrGrLineas.StrGr.Columns(_ColCantidad).Width = CInt(s_Col)
                            Case "UD" : Me.StrGrLineas.StrGr.Columns(_ColUd).Width = CInt(s_Col)
                            Case "PRECIO" : Me.StrGrLineas.StrGr.Columns(_ColPrecio).Width = CInt(s_Col)
                            Case "IMPORTE" : Me.StrGrLineas.StrGr.Columns(_ColImporte).Width = CInt(s_Col)
                            Case "DTO1" : Me.StrGrLineas.StrGr.Columns(_ColDto1).Width = CInt(s_Col)
                            Case "DTO2" : Me.StrGrLineas.StrGr.Columns(_ColDto2).Width = CInt(s_Col)
                            Case "DTO3" : Me.StrGrLineas.StrGr.Columns(_ColDto3).Width = CInt(s_Col)
                            Case "DTO4" : Me.StrGrLineas.StrGr.Columns(_ColDto4).Width = CInt(s_Col)
                            Case "DTO5" : Me.StrGrLineas.StrGr.Columns(_ColDto5).Width = CInt(s_Col)
                            Case "IMPORTEDESC" : Me.StrGrLineas.StrGr.Columns(_ColImporteDesc).Width = CInt(s_Col)
                            Case "IMPORTENETO" : Me.StrGrLineas.StrGr.Columns(_ColImporteNeto).Width = CInt(s_Col)
                            ' The saved key "CODIVA" maps to _ColTipIva. Any rename must be made
                            ' here and in the saving method together.
                            Case "CODIVA" : Me.StrGrLineas.StrGr.Columns(_ColTipIva).Width = CInt(s_Col)
                            Case "CENTROCOSTE" : Me.StrGrLineas.StrGr.Columns(_ColCentroCoste).Width = CInt(s_Col)
                            Case "CENTROCOSTE2" : Me.StrGrLineas.StrGr.Columns(_ColCentroCoste2).Width = CInt(s_Col)
                            Case "CENTROCOSTE3" : Me.StrGrLineas.StrGr.Columns(_ColCentroCoste3).Width = CInt(s_Col)
                        End Select
                    End If
                Next
            End If
            ' This point is reached only when no exception was raised. Otherwise execution falls
            ' through the Catch block, and the function returns the Boolean default, False.
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds the width string from the live grid and stores it in the setting for the current
    ''' document type. For example, it produces "LINEA:40-ORDEN:25-BUSCAR:20-...", with all columns
    ''' in a fixed order.
    ''' </summary>
    Private Function GrabarAnchosColumnasLineas() As Boolean
        Try
            Dim s_Anchos = ""

            ' The first pair has no leading "-". Every later pair starts with one, so splitting on
            ' "-" yields exactly one piece per column.
            s_Anchos = "LINEA:" & Me.StrGrLineas.StrGr.Columns(_ColLinea).Width.ToString()
            s_Anchos &= "-ORDEN:" & Me.StrGrLineas.StrGr.Columns(_ColOrden).Width.ToString()
            s_Anchos &= "-BUSCAR:" & Me.StrGrLineas.StrGr.Columns(_ColBuscar).Width.ToString()
            s_Anchos &= "-CODIGO:" & Me.StrGrLineas.StrGr.Columns(_ColCodigo).Width.ToString()
            s_Anchos &= "-NOMBRE:" & Me.StrGrLineas.StrGr.Columns(_ColNombre).Width.ToString()
            s_Anchos &= "-ESTADO:" & Me.StrGrLineas.StrGr.Columns(_ColEstado).Width.ToString()
            s_Anchos &= "-MARCA:" & Me.StrGrLineas.StrGr.Columns(_ColMarca).Width.ToString()
            s_Anchos &= "-DESCRIPCION:" & Me.StrGrLineas.StrGr.Columns(_ColDescripcion).Width.ToString()
            s_Anchos &= "-UNIDADES:" & Me.StrGrLineas.StrGr.Columns(_ColUnidades).Width.ToString()
            s_Anchos &= "-TIPOUD:" & Me.StrGrLineas.StrGr.Columns(_ColTipoUd).Width.ToString()
            s_Anchos &= "-KG:" & Me.StrGrLineas.StrGr.Columns(_ColKg).Width.ToString()
            s_Anchos &= "-TIPOPRECIO:" & Me.StrGrLineas.StrGr.Columns(_ColTipoPrecio).Width.ToString()
            s_Anchos &= "-CANTIDAD:" & Me.StrGrLineas.StrGr.Columns(_ColCantidad).Width.ToString()
            s_Anchos &= "-UD:" & Me.StrGrLineas.StrGr.Columns(_ColUd).Width.ToString()
            s_Anchos &= "-PRECIO:" & Me.StrGrLineas.StrGr.Columns(_ColPrecio).Width.ToString()
            s_Anchos &= "-IMPORTE:" & Me.StrGrLineas.StrGr.Columns(_ColImporte).Width.ToString()
            s_Anchos &= "-DTO1:" & Me.StrGrLineas.StrGr.Columns(_ColDto1).Width.ToString()
            s_Anchos &= "-DTO2:" & Me.StrGrLineas.StrGr.Columns(_ColDto2).Width.ToString()
            s_Anchos &= "-DTO3:" & Me.StrGrLineas.StrGr.Columns(_ColDto3).Width.ToString()
            s_Anchos &= "-DTO4:" & Me.StrGrLineas.StrGr.Columns(_ColDto4).Width.ToString()
            s_Anchos &= "-DTO5:" & Me.StrGrLineas.StrGr.Columns(_ColDto5).Width.ToString()
            s_Anchos &= "-IMPORTEDESC:" & Me.StrGrLineas.StrGr.Columns(_ColImporteDesc).Width.ToString()
            s_Anchos &= "-IMPORTENETO:" & Me.StrGrLineas.StrGr.Columns(_ColImporteNeto).Width.ToString()
            ' The key written here is "CODIVA", not the name of the column field, so that it
            ' matches the reading Case.
            s_Anchos &= "-CODIVA:" & Me.StrGrLineas.StrGr.Columns(_ColTipIva).Width.ToString()
            s_Anchos &= "-CENTROCOSTE:" & Me.StrGrLineas.StrGr.Columns(_ColCentroCoste).Width.ToString()
            s_Anchos &= "-CENTROCOSTE2:" & Me.StrGrLineas.StrGr.Columns(_ColCentroCoste2).Width.ToString()
            s_Anchos &= "-CENTROCOSTE3:" & Me.StrGrLineas.StrGr.Columns(_ColCentroCoste3).Width.ToString()
            ' Only the ten listed document types persist their widths. For any other type the
            ' string is built and then discarded, and no setting changes.
            Select Case z_Doc.Tipo
                Case Doc.TiposDocumentos.OfeC : My.Settings.AnchoLineasOfeC = s_Anchos
                Case Doc.TiposDocumentos.OfeV : My.Settings.AnchoLineasOfeV = s_Anchos
                Case Doc.TiposDocumentos.DepCli_E : My.Settings.AnchoLineasDepC = s_Anchos
                Case Doc.TiposDocumentos.DepCli_S : My.Settings.AnchoLineasDepV = s_Anchos
                ' This Select lists the types in a different order from the reading method, but
                ' the mapping of each type to its setting is the same. OfeC, OfeV, DepCli_E,
                ' DepCli_S, AlbC, AlbV, FraC, FraV, PedC and PedV use the same property both ways.
                Case Doc.TiposDocumentos.PedC : My.Settings.AnchoLineasPedC = s_Anchos
                Case Doc.TiposDocumentos.PedV : My.Settings.AnchoLineasPedV = s_Anchos
                Case Doc.TiposDocumentos.AlbC : My.Settings.AnchoLineasAlbC = s_Anchos
                Case Doc.TiposDocumentos.AlbV : My.Settings.AnchoLineasAlbV = s_Anchos
                Case Doc.TiposDocumentos.FraC : My.Settings.AnchoLineasFraC = s_Anchos
                Case Doc.TiposDocumentos.FraV : My.Settings.AnchoLineasFraV = s_Anchos
            End Select
            ' True is returned after the matching setting has been assigned. Whether the value is
            ' kept across runs depends on how My.Settings is saved elsewhere.
            Return True
        Catch ex As Exception
            ' A failure while reading a column, such as an index outside the grid, shows the
            ' error. The function then returns False, and no setting is assigned.
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

#End Region
End Class
End Namespace
