' Prints a report's sections onto a DevExpress PrintingSystem, in groups selected by the codes
' "P", "T", "N" and "U", which are passed to ZI_AgregarSecciones with the report's print
' condition. DX_ImprimirInforme prints the four groups in that order through DX_ImprimirSecciones.
' All of these calls share one vertical position, in centimetres, passed by reference.
' DX_SaltarPagina advances the form's running page offset, counts the page and reprints the "T"
' sections at the top. AgregarInforme prints through ZI_ImprimirSecciones instead and returns as
' soon as that call reports a page break.
Option Compare Text

Imports SL
Imports SW.Util
Imports SF = SL.String_Functions
Imports NF = SL.Numeric_Functions
Imports GF = SL.Global_Functions
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts.Native

Partial Class FEstadoImpresion
    Inherits Form

#Region "DX PROG"

#Region "Impresión del informe"

    ''' <summary>
    ''' The static flag makes the "N" sections print only once across repeated calls, until a call
    ''' with EstaEsLaPrimeraPasada set clears it. The function returns False only when an exception
    ''' is caught.
    ''' </summary>
    Private Function AgregarInforme(Informe As __Informe, ByRef Secc() As _Sec_EnMarcha, ByRef YActual As Double,
                            EstaEsLaPrimeraPasada As Boolean, ByRef HaySaltoPagina As Boolean) As Boolean

        Static SeccionNormalYaAgregada As Boolean

        Try
            If EstaEsLaPrimeraPasada Then SeccionNormalYaAgregada = False

            ' "P" sections are added only on page 1 and are printed at Y 0, ahead of the "T"
            ' sections.
            If _NumeroPagina = 1 Then
                If ZI_AgregarSecciones(Secc, Informe, "P", Informe.condicionImpresion) Then
                    ZI_ImprimirSecciones(Informe, 0, HaySaltoPagina)
                    If HaySaltoPagina Then Return True
                End If
            End If

            If ZI_AgregarSecciones(Secc, Informe, "T", Informe.condicionImpresion) Then
                ZI_ImprimirSecciones(Informe, YActual, HaySaltoPagina)
                If HaySaltoPagina Then Return True
            End If

            If EstaEsLaPrimeraPasada Or Not SeccionNormalYaAgregada Then
                SeccionNormalYaAgregada = True
                If ZI_AgregarSecciones(Secc, Informe, "N", Informe.condicionImpresion) Then
                    ZI_ImprimirSecciones(Informe, YActual, HaySaltoPagina)
                End If
            End If


            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    Private Function DX_ImprimirInforme(PS As PrintingSystem, Informe As __Informe, ByRef YPos_cm As Single) As Boolean

        Try
            Dim Secc() As _Sec_EnMarcha

            ' Each group starts from Nothing, so the array passed to ZI_AgregarSecciones never
            ' carries sections from the previous group.
            Secc = Nothing
            If ZI_AgregarSecciones(Secc, Informe, "P", Informe.condicionImpresion) Then
                DX_ImprimirSecciones(PS, Informe, Secc, YPos_cm)
            End If

            Secc = Nothing
            If ZI_AgregarSecciones(Secc, Informe, "T", Informe.condicionImpresion) Then
                DX_ImprimirSecciones(PS, Informe, Secc, YPos_cm)
            End If

            Secc = Nothing
            If ZI_AgregarSecciones(Secc, Informe, "N", Informe.condicionImpresion) Then
                DX_ImprimirSecciones(PS, Informe, Secc, YPos_cm)
            End If

            Secc = Nothing
            If ZI_AgregarSecciones(Secc, Informe, "U", Informe.condicionImpresion) Then
                DX_ImprimirSecciones(PS, Informe, Secc, YPos_cm)
            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    Private Function DX_ImprimirSecciones(PS As PrintingSystem, Informe As __Informe,
                                          Secc() As _Sec_EnMarcha, ByRef Ypos_cm As Single) As Boolean
        Try

            If Secc Is Nothing Then Return True
            Dim n As Integer = Secc.GetUpperBound(0)

            ' The loop walks from the upper bound down to index 1, so higher indices print first
            ' and element 0 is not visited.
            For i As Integer = n To 1 Step -1
                DX_ImprimirSeccion(PS, Informe, Secc(i), Ypos_cm)
            Next

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    Private Function DX_SaltarPagina(PS As PrintingSystem, ByRef Ypos_cm As Single,
                                     Optional OmitirSeccionesEnTodasLasPaginas As Boolean = False) As Boolean

        ' PageBounds.Height is in hundredths of an inch. For example, 1100 gives 11 in × 25.4 =
        ' 279.4 mm. That amount is added to the running page start, so each break is inserted at
        ' the cumulative offset.
        Dim AltoPagina_mm As Single = CSng((PS.PageBounds.Height / 100) * 25.4)
        _DX_YinicioPagina_mm += AltoPagina_mm

        PS.InsertPageBreak(_DX_YinicioPagina_mm)

        _NumeroPagina += 1

        If OmitirSeccionesEnTodasLasPaginas Then
            'bla, en este caso no mandamos que se repitan las secciones
        Else

            Ypos_cm = 0

            Dim ss() As _Sec_EnMarcha = Nothing
            ' The repeated "T" sections come from the sub-report when one is being printed,
            ' otherwise from the current report.
            If _EsSubInforme Then
                If ZI_AgregarSecciones(ss, _SubInforme, "T", _SubInforme.condicionImpresion) Then
                    DX_ImprimirSecciones(PS, _SubInforme, ss, Ypos_cm)
                End If
            Else
                If ZI_AgregarSecciones(ss, _InformeActual, "T", _InformeActual.condicionImpresion) Then
                    DX_ImprimirSecciones(PS, _InformeActual, ss, Ypos_cm)
                End If
            End If

            _AcaboDeHacerUnSaltoDePagina = True

        End If

        ' Ypos_cm leaves as 0 in both branches, even after the repeated sections have been
        ' printed.
        Ypos_cm = 0

        Return True

    End Function

#End Region

#End Region

End Class
