' Saves, restores and deletes XML layout files for a DevExpress RibbonControl, one file for the
' ribbon and one for its Quick Access Toolbar. __Layout stores the ribbon, a code that defaults to
' the ribbon's name, and a folder. Each instance method passes these to the matching shared
' method, which can also be called directly. Both paths come from
' XtraGridManager.sh_DimeArchivoLayout with the kind "Ribbon" or "Ribbon_QAT", so one code yields
' two distinct files.
Imports DevExpress.XtraBars.Ribbon

Public Class __Ribbon

    Public Class __Layout

        Private _r As RibbonControl
        Private _codigo As String
        ''' <summary>
        ''' Passed unchanged to sh_DimeArchivoLayout as its folder argument.
        ''' </summary>
        Public Property CarpetaLayouts As String = "{UserProgramData}"

        Private Shared __tipo As String = "Ribbon"

        Public Sub New(r_ As RibbonControl, Optional codigo_ As String = "")
            _r = r_
            If codigo_ = "" Then codigo_ = r_.Name
            _codigo = codigo_
        End Sub

        Public Function GuardarLayout() As Boolean
            Return __GuardarLayout(_r, _codigo, CarpetaLayouts)
        End Function

        Public Shared Function __GuardarLayout(ByRef r As RibbonControl, Optional codigo As String = "", Optional carpetaLayouts As String = "{UserProgramData}") As Boolean
            Try

                ' The ribbon file is written when its path is not empty, but the result reflects
                ' only the toolbar file. Any exception gives False with no message.
                Dim archivo As String = __DimeArchivoLayout(r, codigo, carpetaLayouts)

                If archivo <> "" Then
                    r.SaveLayoutToXml(archivo)
                End If

                Dim archivo_tb As String = __DimeArchivoLayout_QAT(r, codigo, carpetaLayouts)

                If archivo_tb <> "" Then
                    r.Toolbar.SaveLayoutToXml(archivo_tb)
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function DimeArchivoLayout() As String
            Return __DimeArchivoLayout(_r, _codigo, CarpetaLayouts)
        End Function


        Public Shared Function __DimeArchivoLayout(ByRef r As RibbonControl, Optional codigo As String = "", Optional carpetaLayouts As String = "{UserProgramData}") As String
            If codigo = "" Then codigo = r.Name
            ' Every occurrence of "StrGrid_" is removed from the path that sh_DimeArchivoLayout
            ' returns.
            Return XtraGridManager.sh_DimeArchivoLayout(__tipo, codigo, carpetaLayouts, False).Replace("StrGrid_", "")
        End Function

        Public Shared Function __DimeArchivoLayout_QAT(ByRef r As RibbonControl, Optional codigo As String = "", Optional carpetaLayouts As String = "{UserProgramData}") As String
            If codigo = "" Then codigo = r.Name
            Return XtraGridManager.sh_DimeArchivoLayout(__tipo & "_QAT", codigo, carpetaLayouts, False).Replace("StrGrid_", "")
        End Function

        Public Function RecuperarLayout() As Boolean
            Return __RecuperarLayout(_r, _codigo, CarpetaLayouts)
        End Function

        Public Shared Function __RecuperarLayout(ByRef r As RibbonControl, Optional codigo As String = "", Optional carpetaLayouts As String = "{UserProgramData}") As Boolean
            Try

                Dim archivo As String = __DimeArchivoLayout(r, codigo, carpetaLayouts)
                ' Missing files are skipped, so when nothing has been saved yet the ribbon stays
                ' as built. True comes only from a restored toolbar file.
                If archivo <> "" Then
                    If IO.File.Exists(archivo) Then
                        r.RestoreLayoutFromXml(archivo)
                    End If
                End If


                Dim archivo_tb As String = __DimeArchivoLayout_QAT(r, codigo, carpetaLayouts)
                If archivo_tb <> "" Then
                    If IO.File.Exists(archivo_tb) Then
                        r.Toolbar.RestoreLayoutFromXml(archivo_tb)
                        Return True
                    End If
                Else
                    Return False
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

        Public Function EliminarLayout(Optional darMensaje As Boolean = False) As Boolean
            Return __EliminarLayout(_r, _codigo, CarpetaLayouts, darMensaje)
        End Function

        Public Shared Function __EliminarLayout(ByRef r As RibbonControl, Optional codigo As String = "", Optional carpetaLayouts As String = "{UserProgramData}", Optional darMensaje As Boolean = False) As Boolean
            Try

                Dim archivo As String = __DimeArchivoLayout(r, codigo, carpetaLayouts)
                ' Each file is deleted only if it exists, so a repeated call still returns True.
                ' Messages appear only when darMensaje is set.
                If IO.File.Exists(archivo) Then
                    Kill(archivo)
                    If darMensaje Then
                        SW.Util.DarMensaje("Archivo de layout eliminado")
                    End If
                End If

                Dim archivo_tb As String = __DimeArchivoLayout_QAT(r, codigo, carpetaLayouts)
                If IO.File.Exists(archivo_tb) Then
                    Kill(archivo_tb)
                    If darMensaje Then
                        SW.Util.DarMensaje("Archivo de barra de acceso rápido eliminado")
                    End If
                End If

                Return True

            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

    End Class

End Class
