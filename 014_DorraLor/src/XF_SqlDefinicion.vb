''' <summary>
''' Edits a chapter (UT_SqlCapitulos) or a sentence (UT_SqlSentencias) of the tree in
''' XF_SqlQuery, through the record editor FEdicion. The statement text itself is edited in
''' XF_SqlQuery.
''' </summary>
Public Class XF_SqlDefinicion
    Inherits FEdicion

    Private Const CamposCapitulo As String = "Capitulo,Padre,Nombre,TipoConexion,CadenaConexion,Orden,Observacion"
    Private Const CamposSentencia As String = "Id,Capitulo,Nombre,Orden,TipoConexion,CadenaConexion,Observacion"

    ''' <summary>
    ''' New chapter under the chapter padre_. A sentence key ("·Id=n") or "" gives a chapter with
    ''' no parent.
    ''' </summary>
    Public Sub New(db_ As SW.__DB, padre_ As String)
        MyBase.New(db_, "Nuevo capítulo", "SqlCapitulo", CamposCapitulo, "UT_SqlCapitulos", "{Nuevo}", True, True, True, Nothing,
                   If(padre_ = "" OrElse padre_.StartsWith("·Id", StringComparison.Ordinal), "", "Padre=" & padre_.SQL_EntreComillas("'")))
    End Sub

    ''' <summary>
    ''' tipo_ "C" edits the chapter whose key is valor_; "S" edits the sentence whose Id is valor_.
    ''' </summary>
    Public Sub New(db_ As SW.__DB, tipo_ As String, valor_ As String)
        MyBase.New(db_, If(tipo_ = "S", "Sentencia SQL", "Capítulo"), If(tipo_ = "S", "SqlSentencia", "SqlCapitulo"),
                   If(tipo_ = "S", CamposSentencia, CamposCapitulo), If(tipo_ = "S", "UT_SqlSentencias", "UT_SqlCapitulos"),
                   If(tipo_ = "S", "Id=" & valor_.A_Integer.ToString, "Capitulo=" & valor_.SQL_EntreComillas("'")))
    End Sub

End Class
