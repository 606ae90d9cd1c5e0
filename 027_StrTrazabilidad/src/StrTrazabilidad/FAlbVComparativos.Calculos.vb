' Builds a ListView that compares periods. LCRellenaBase adds one row per key with blank cells,
' and each LCRellenaPeriodo call writes query values into the rows whose key already exists, so
' the base must be loaded first. The Poner functions then derive totals, differences and
' percentages from the filled cells. Every function returns True on success; on an exception it
' shows the error and returns False.
Imports System.Windows.Forms

Imports SW.Util
Imports SL
Imports StrPrint
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Partial Public Class FAlbVComparativos
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Rows are walked from the last to the first; a cell is created by insertion when the row is too
  ''' short. For example, ColInc 25 and ColAnterior 200 give 12.5.
  ''' </summary>
  Private Function LCPonerPorcentajes(ColInc As Integer, ColAnterior As Integer, ColDestino As Integer, Formato As String) As Boolean
    Try
      Dim P1 As Double
      For I = LV.Items.Count - 1 To 0 Step -1
        Dim LVI As ListViewItem = LV.Items(I)
        P1 = LVI.SubItems(ColAnterior).Text.A_Double
        ' When the previous-period value is zero the row is skipped and its destination cell is
        ' left as it was.
        If P1 <> 0 Then
          If LVI.SubItems.Count > ColDestino Then
            LVI.SubItems(ColDestino).Text = Format(LVI.SubItems(ColInc).Text.A_Double() / P1 * 100.0, Formato)
          Else
            LVI.SubItems.Insert(ColDestino, New ListViewItem.ListViewSubItem(Nothing, Format(LVI.SubItems(ColInc).Text.A_Double() / P1 * 100.0, Formato)))
          End If
        End If
        LVI = Nothing
      Next
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Function
  Private Function LCPonerTotales(Columna As Integer, Formato As String) As Boolean
    Try
      Dim DTot As Double
      Dim Ult As Integer = LV.Items.Count - 1
      ' With five rows, Ult is 4 and only rows 0 to 2 are summed into row 4. With fewer than three
      ' rows nothing is summed, and with no rows LV.Items(-1) throws.
      For I As Integer = 0 To Ult - 2
        DTot += LV.Items(I).SubItems(Columna).Text.A_Double
      Next
      LV.Items(Ult).SubItems(Columna).Text = Format(DTot, Formato)
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Function
  Private Function LCPonerDiferencias(ColI As Integer, ColJ As Integer, ColDestino As Integer, Formato As String) As Boolean
    Try
      Dim P1 As Double
      Dim P2 As Double
      Dim T As Double

      For I = LV.Items.Count - 1 To 0 Step -1
        Dim LVI As ListViewItem = LV.Items(I)
        P1 = LVI.SubItems(ColI).Text.A_Double
        P2 = LVI.SubItems(ColJ).Text.A_Double
        T = P1 - P2
        ' The destination cell must already exist here; otherwise the exception stops the loop and
        ' earlier rows stay updated.
        LVI.SubItems(ColDestino).Text = Format(T, Formato)
        LVI = Nothing
      Next
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Function


  Private Function LCRellenaPeriodo(SSQL As String, ColInicial As Integer) As Boolean
    Try
      Dim Total As Integer
      LInfo.Text = "Periodo " & ColInicial
      _UltimaSql = SSQL
      Dim Dt = _Sesion.Db.DataTable(SSQL, Nothing, "Table", False)
      If Not (Dt Is Nothing OrElse Dt.Rows.Count = 0) Then
        For Each DR As DataRow In Dt.Rows
          Dim Valor As String = DR(0).ToString
          Dim Fila As Integer = 0
          Dim Encontrado As Boolean = False
          ' The first column of the result is matched case-insensitively against each row's text
          ' by a linear search.
          While Fila <= LV.Items.Count - 1
            If UCase(LV.Items(Fila).Text) = UCase(Valor) Then
              Encontrado = True
              Exit While
            End If
            Fila += 1
          End While
          If Not Encontrado Then Continue For 'Comentar para ver todos los movimientos en un período
          For I As Integer = 1 To Dt.Columns.Count - 1           'dt.columns(0) + lv.columns(0)
            Dim Formato As String = LV.Columns(ColInicial + I - 2).Tag.ToString
            Dim SValor As String = Format(_Sesion.Db.A_Double(DR(I)), Formato)
            ' Non-numeric values leave the cell untouched.
            If IsNumeric(DR(I)) Then
              If LV.Items(Fila).SubItems.Count > ColInicial + I - 2 Then
                LV.Items(Fila).SubItems(ColInicial + I - 2).Text = SValor
              Else
                LV.Items(Fila).SubItems.Insert(ColInicial + I - 2, New ListViewItem.ListViewSubItem(Nothing, SValor))
              End If
            End If
          Next
          Total += 1
        Next
      End If

      ' Only periods starting at column 3 or 7 report their count of matched rows.
      Select Case ColInicial
        Case 3
          LTotalPer_0.Text = Total.ToString()
        Case 7
          LTotalPer_1.Text = Total.ToString()
      End Select

      Return True
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Function

  Private Function LCRellenaBase(Tabla As String, Campo1 As String, Campo2 As String, Optional Condicion As String = "") As Boolean
    Try
      LInfo.Text = "Base"
      ' The query text is built by plain concatenation of the arguments.
      Dim SSQL As String = "SELECT " & Campo1 & "," & Campo2 & " FROM " & Tabla
      If Condicion <> "" Then SSQL &= " WHERE " & Condicion
      SSQL &= " ORDER BY " & Campo1
      Dim Dt = _Sesion.Db.DataTable(SSQL, Nothing, "Table", False)
      If Not (Dt Is Nothing OrElse Dt.Rows.Count = 0) Then
        For Each DR As DataRow In Dt.Rows
          Dim LVI As ListViewItem = LV.Items.Add(DR(0).ToString)
          LVI.SubItems.Add(DR(1).ToString)
          ' After the key and description, Columns.Count - 1 blanks are added, giving each row one
          ' cell more than there are columns.
          For I As Integer = 2 To LV.Columns.Count
            LVI.SubItems.Add("")
          Next
        Next
      End If
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Function

End Class
End Namespace
