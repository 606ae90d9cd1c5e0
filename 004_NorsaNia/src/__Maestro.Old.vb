Imports DorraLor

' What WinRellenaLayout_OLD calls, in the names of the control API it was written for.
Partial Public Class __Maestro

  Private Enum TiposEditor
    Label = ClXtraEditors.TiposEditor.DX_LabelControl
  End Enum

  Private Enum TiposDatos
    Hotel = ClXtraEditors.TiposDatos.Texto
  End Enum

  ''' <summary>
  ''' Editor for field n of Campos holding Valor; a key field can't be changed once the record exists.
  ''' </summary>
  Private Function GeneraControl_OLD(Campos() As SL.__DB.__Info.EvdebexCampos, EsNuevo As Boolean, n As Integer, Valor As Object, EsClave As Boolean, Filtro As String) As Control
    Dim c = Campos(n)
    Dim tipo As ClXtraEditors.TiposDatos
    Select Case c.tipoBasico
      Case SL.Datos.TiposBasicos.Bool : tipo = ClXtraEditors.TiposDatos.Bool
      Case SL.Datos.TiposBasicos.Fecha : tipo = ClXtraEditors.TiposDatos.Fecha
      Case SL.Datos.TiposBasicos.Hora : tipo = ClXtraEditors.TiposDatos.Hora
      Case SL.Datos.TiposBasicos.Numerico : tipo = ClXtraEditors.TiposDatos.Numerico
      Case Else : tipo = If(c.longitud > 150 Or c.longitud = 0, ClXtraEditors.TiposDatos.Memo, ClXtraEditors.TiposDatos.Texto)
    End Select
    Return ClXtraEditors.GeneraControl(ClXtraEditors.TiposEditor.SinDefinir, tipo, c.longitud, c.campo, c.campo, c.titulo, Valor, c.valoresPosibles, EsNuevo,
                                       If(EsNuevo, c.valorDefecto, ""), c.admiteNulos, Filtro, Nothing, Database, c.sql, c.maestroCampoId, c.maestroCampoCodigo,
                                       c.maestroCampoDescripcion, c.sqlSelectName, n, soloLectura:=c.soloLectura Or (EsClave And Not EsNuevo))
  End Function

End Class
