' Saves a received-goods header as a new record and holds the per-line data of the same kind of
' message. grabar on the header class gathers thirty column/value pairs from its members into two
' parallel arrays, passes both to the company's EDI header store, and returns the new identifier
' or 0. The line class only stores data: auto-properties plus a read-only flag that exposes a
' private field.
Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Edi
        Partial Public Class RecAdv_cab

            ''' <summary>
            ''' The result depends only on what Nuevo returns; nothing in this method checks member
            ''' values before they are sent, so empty or default members go through as they are.
            ''' </summary>
            Function grabar() As Integer

                Dim id = 0

                ' Both arrays start as Nothing and are passed to every CV_Incrementar call and
                ' then to Nuevo together, so entry n of campos must stay the column name for entry
                ' n of valores; adding a column means adding one call here, never editing one
                ' array alone.
                Dim campos As String() = Nothing
                Dim valores As Object() = Nothing

                _Sesion.Db.CV_Incrementar(campos, valores, "IdCabecera", idCab, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "NumConfirmacion", numConfirmacion, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Original", original, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "FechaDoc", fechaDoc, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "FechaRec", fechaRec, -1, Nothing, False)
                ' Column names do not always match members: NumAviso takes numAvisoExp,
                ' Departamento takes dpto, and TipoTte, MedioTte, EanTte and EanAQSFactura take
                ' the longer member names, so renaming a member never renames its column.
                _Sesion.Db.CV_Incrementar(campos, valores, "NumAviso", numAvisoExp, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "NumAlbaran", numAlbaran, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "NumPedido", numPedido, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Origen", origen, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Destino", destino, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Cliente", cliente, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Departamento", dpto, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Proveedor", proveedor, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Receptor", receptor, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Muelle", muelle, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Entrega", entrega, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Expedidor", expedidor, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Contacto", contacto, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Telefono", telefono, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Fax", fax, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Email", email, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "TipoTte", tipoTransporte, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "MedioTte", medioTransporte, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "EanTte", eanTransportista, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "Matricula", matricula, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "FechaValoracion", fechaValoracion, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "FechaCarga", fechaCarga, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "EanAQSFactura", eanAQuienSeFactura, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "FechaPedido", fechaPedido, -1, Nothing, False)
                _Sesion.Db.CV_Incrementar(campos, valores, "FechaAlbaran", fechaAlbaran, -1, Nothing, False)

                ' Nuevo's result is typed as Object, which is why it is checked for Nothing before
                ' any conversion.
                Dim o = _ST.Core.Empresa.EDI.RecAdvCab.Nuevo(campos, valores, Nothing)

                ' CInt rounds a fractional value to the nearest even integer (12.5 gives 12) and
                ' throws on a value it cannot convert, so a returned 0 means Nuevo gave back
                ' Nothing or a value that converts to 0.
                If o IsNot Nothing Then
                    id = CInt(o)
                End If

                Return id

            End Function

        End Class

        Partial Public Class RecAdv_lin

            ''' <summary>
            ''' Read-only from outside, so callers can test the flag but only code inside the class
            ''' can change _leidoOk.
            ''' </summary>
            ReadOnly Property leidoOk As Boolean
                Get
                    Return _leidoOk

                End Get

            End Property

            Property idCab As String
            Property idEmb As String
            Property idLin As String
            Property ean As String
            Property varPromocional As String
            Property refProveedor As String
            Property refCliente As String
            Property familia As String
            Property barra As String
            Property talla As String
            Property lote As String
            Property serie As String
            Property numExp As String
            Property descripcion As String
            Property tipoArticulo As String
            ''' <summary>
            ''' fechaRecepcion is a non-nullable Date, so if it is never set it reads as
            ''' Date.MinValue, not Nothing.
            ''' </summary>
            Property fechaRecepcion As Date
            Property numPedido As String
            Property numAlbaran As String
            Property numAvisoExp As String

            ''' <summary>
            ''' The marcas, sscc and lote slots come in numbered groups of five and stand apart from
            ''' the single lote property above.
            ''' </summary>
            Property marcas1 As String
            Property marcas2 As String
            Property marcas3 As String
            Property marcas4 As String
            Property marcas5 As String

            Property sscc1 As String
            Property sscc2 As String
            Property sscc3 As String
            Property sscc4 As String
            Property sscc5 As String

            Property lote1 As String
            Property lote2 As String
            Property lote3 As String
            Property lote4 As String
            Property lote5 As String

            ''' <summary>
            ''' Decimal quantities default to 0, so an unset quantity cannot be told apart from an
            ''' explicit zero.
            ''' </summary>
            Property cantPedida As System.Decimal
            Property cantEnviada As System.Decimal
            Property cantEntregada As System.Decimal
            Property cantAceptada As System.Decimal
            Property cantDevuelta As System.Decimal
            Property motivoDevolucion As String
            Property cantDestruccion As System.Decimal
            Property motivoDestruccion As String
            Property cantDiferencia As System.Decimal
            Property motivoDiferencia As String
            Property cantRecibida As System.Decimal
            Property cantUdExp As System.Decimal

            ''' <summary>
            ''' The unit strings UdPed, UdEnv, UdEnt, UdAcep, UdRec and UdExp share suffixes with
            ''' cantPedida, cantEnviada, cantEntregada, cantAceptada, cantRecibida and cantUdExp,
            ''' and UdBase pairs with cantUdBase; nothing here enforces that pairing.
            ''' </summary>
            Property cantUdBase As Decimal
            Property UdBase As String
            Property UdPed As String
            Property UdEnv As String
            Property UdEnt As String
            Property UdAcep As String
            Property UdRec As String
            Property UdExp As String

        End Class

    End Class

End Class
End Namespace
