Namespace StrProduccion
    ''' <summary>
    ''' The cut-and-pack (CYE) production line of the program: its screens over the production
    ''' tables (P_PaletsAut, P_LotesEncolados, P_OrdenProdPt, P_Ordenacion, ELEM_RECEPCION), opened
    ''' from the operations hub, the main menu and the INICIAR: options. Each window is modal, as
    ''' the start options end the program when it closes.
    ''' </summary>
    Public Class __StrProduccion
        Friend ReadOnly Core As CalriRia.__Core

        Public Sub New(core As CalriRia.__Core)
            Me.Core = core
        End Sub

        ''' <summary>Decision points: the order of the customers, centres and articles the line serves (P_Ordenacion), </summary>
        Public Function IniciarPuntosDeDecision() As Boolean
            Using f As New FListaDatos("Puntos de decisión", "SELECT TipoCliente,cliente,Centro,CodArticulo,Orden FROM P_Ordenacion ORDER BY Orden")
                f.ShowDialog()
            End Using
            Return True
        End Function

        ''' <summary>The lots queued for the Bizerba labellers (P_LotesEncolados): new queue codes, and the date each was sent.</summary>
        Public Function WinPantallaEncoladoBizerba() As Boolean
            Using f As New FListaDatos("Encolado de lotes Bizerba", "SELECT IdEncolado,Encolado,Nombre,FechaEnvio,UsuarioCrea,FechaCrea FROM P_LotesEncolados WHERE FechaAnulacion IS NULL ORDER BY IdEncolado DESC")
                f.Nuevo = Function()
                              Dim cod As String = InputBox("Código de encolado (lote)", "Encolado")
                              If cod = "" Then Return False
                              EjecutarParam(_Sesion.Db, "INSERT INTO P_LotesEncolados (Encolado,Nombre,UsuarioCrea,FechaCrea) VALUES (@p0,@p1,@p2,@p3)",
                                            Left(cod, 15), InputBox("Nombre", "Encolado"), _ST.Usuario, Now)
                              Return True
                          End Function
                f.ShowDialog()
            End Using
            Return True
        End Function

        ''' <summary>Automatic palletising: the pallets of the day (P_PaletsAut) with their line, customer, article and boxes.</summary>
        Public Function WinPantallaPaletizadoAutomatico() As Boolean
            Using f As New FListaDatos("Paletizado automático", "SELECT IdPalet,SSCC,Estado,LineaProduccion,OrdenProd,Cliente,Centro,Plataforma,CodArticulo,NumCajasPrevistas,NumCajasFinales,CajasFaltan,FechaProd FROM P_PaletsAut WHERE FechaProd>=@p0 AND FechaProd<@p1 ORDER BY LineaProduccion,Orden", Today, Today.AddDays(1))
                f.ShowDialog()
            End Using
            Return True
        End Function

        ''' <summary>Raw material plan: the lines of the production orders (P_OrdenProdPt) with the raw material they need and what was produced.</summary>
        Public Function WinPantallaPlanMateriaPrima(Optional padre As Form = Nothing) As Boolean
            Dim f As New FListaDatos("Planificación de materia prima", "SELECT OrdenProd,Fase,Linea,CodArticulo,Origen,kgPedido,kgPrevision,kgProd,FechaEntrega,LineaProduccion,Estado FROM P_OrdenProdPt WHERE FechaAnulacion IS NULL ORDER BY FechaEntrega,OrdenProd,Linea")
            If padre Is Nothing Then
                f.ShowDialog()
                f.Dispose()
            Else
                f.MdiParent = padre
                f.Show()
            End If
            Return True
        End Function

        ''' <summary>Weighing of a pallet (the core calls it with the SSCC it closed): its boxes, then its gross weight asked and stored.</summary>
        Public Function WinPantallaPesajePalets(Optional sscc As String = "") As Boolean
            If sscc = "" AndAlso Not SW.Util.StrInputBox("SSCC del palet", sscc, True) Then Return False
            Dim dt = ConsultaDT(_Sesion.Db, "SELECT COUNT(*),SUM(PESO_BRUTO) FROM ELEM_RECEPCION WHERE COD_PALET=@p0", sscc)
            Dim cajas = SL.__DB.__A_Integer(dt.Rows(0)(0)), pesoCajas = SL.__DB.__A_Double(dt.Rows(0)(1))
            Dim peso As String = Format(pesoCajas, "0.00")
            If Not SW.Util.StrInputBox("Palet " & sscc & ": " & cajas & " cajas, " & Format(pesoCajas, "0.00") & " kg." & vbCrLf & "Peso bruto del palet (kg)", peso, True) Then Return False
            Return EjecutarParam(_Sesion.Db, "UPDATE P_PaletsAut SET Estado='PESADO',FechaModifica=@p1,UsuarioModifica=@p2,Observaciones=@p3 WHERE SSCC=@p0",
                                 sscc, Now, _ST.Usuario, "Peso bruto " & SL.__DB.__A_Double(peso) & " kg") > 0
        End Function
    End Class

End Namespace
