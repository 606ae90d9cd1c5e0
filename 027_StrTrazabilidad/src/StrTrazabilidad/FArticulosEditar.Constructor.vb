' Builds the form for creating or editing an article, and refuses to open it when the current user
' lacks permission. The constructor first creates the controls and stores the article code. It
' then picks a permission key from that code: an empty code means a new article, anything else
' means editing an existing one. That key is checked against the identified user's profile. If the
' check fails, the form marks itself cancelled and closes, so callers should check DialogResult
' instead of assuming the form opened.
Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal codArticulo_ As String)
        InitializeComponent()
        CodArticulo = codArticulo_
        Dim e As String
        ' VB string comparison treats Nothing as equal to an empty string, so both Nothing and ""
        ' select the new-article key. Any other value, such as an existing article's code, selects
        ' the edit key.
        If CodArticulo = "" Then
            e = "ARTICULOS_NUEVO"
        Else
            e = "ARTICULOS_EDITAR"
        End If
        ' The profile of the identified user is checked against whichever key was chosen above.
        ' The final True argument is passed through as TienePermisos defines it.
        If Not ModGlobal._ST.Core.Permisos.TienePermisos(ModGlobal._ST.Core.Identificacion.Perfil, e, True) Then
            ' DialogResult is set to Cancel before closing, so a caller reading it after
            ' construction sees a cancellation rather than a normal result.
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
        End If
    End Sub

    ''' <summary>
    ''' components is released only on explicit disposal, not during finalization. The base form is
    ''' disposed in both cases.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The Nothing check lets disposal run even when no components container was ever
            ' created.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Every control field is declared WithEvents, so methods can bind to its events through
    ''' Handles clauses. Each stays Nothing until it is assigned.
    ''' </summary>
    Public WithEvents FrBase As System.Windows.Forms.GroupBox
    Public WithEvents TDato_13 As System.Windows.Forms.TextBox
    Public WithEvents CoUd As System.Windows.Forms.ComboBox
    Public WithEvents TCodigo As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents FrPrincipal As System.Windows.Forms.GroupBox
    Public WithEvents TDato_17 As System.Windows.Forms.TextBox
    Public WithEvents TDato_54 As System.Windows.Forms.TextBox
    Public WithEvents TDato_36 As System.Windows.Forms.TextBox
    Public WithEvents TDato_18 As System.Windows.Forms.TextBox
    Public WithEvents CoEstado As System.Windows.Forms.ComboBox
    Public WithEvents ChDatos_6 As System.Windows.Forms.CheckBox
    Public WithEvents TDato_72 As System.Windows.Forms.TextBox
    Public WithEvents TDato_65 As System.Windows.Forms.TextBox
    Public WithEvents TDato_63 As System.Windows.Forms.TextBox
    Public WithEvents TDato_62 As System.Windows.Forms.TextBox
    Public WithEvents TDato_60 As System.Windows.Forms.TextBox
    Public WithEvents ChDatos_3 As System.Windows.Forms.CheckBox
    Public WithEvents ChDatos_2 As System.Windows.Forms.CheckBox
    Public WithEvents ChDatos_1 As System.Windows.Forms.CheckBox
    Public WithEvents ChDatos_0 As System.Windows.Forms.CheckBox
    Public WithEvents TDato_12 As System.Windows.Forms.TextBox
    Public WithEvents TDato_11 As System.Windows.Forms.TextBox
    Public WithEvents Label82 As System.Windows.Forms.Label
    Public WithEvents LDiasPref As System.Windows.Forms.Label
    Public WithEvents Label76 As System.Windows.Forms.Label
    Public WithEvents Label69 As System.Windows.Forms.Label
    Public WithEvents Label68 As System.Windows.Forms.Label
    Public WithEvents Label67 As System.Windows.Forms.Label
    Public WithEvents Label66 As System.Windows.Forms.Label
    Public WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents Label64 As System.Windows.Forms.Label
    Public WithEvents Label57 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents FrEtiquetado As System.Windows.Forms.GroupBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents TDato_57 As System.Windows.Forms.TextBox
    Public WithEvents TDato_16 As System.Windows.Forms.TextBox
    Public WithEvents TDato_15 As System.Windows.Forms.TextBox
    Public WithEvents TDato_96 As System.Windows.Forms.TextBox
    Public WithEvents TDato_88 As System.Windows.Forms.TextBox
    Public WithEvents TDato_87 As System.Windows.Forms.TextBox
    Public WithEvents TDato_86 As System.Windows.Forms.TextBox
    Public WithEvents TDato_85 As System.Windows.Forms.TextBox
    Public WithEvents TDato_84 As System.Windows.Forms.TextBox
    Public WithEvents TDato_83 As System.Windows.Forms.TextBox
    Public WithEvents TDato_82 As System.Windows.Forms.TextBox
    Public WithEvents TDato_81 As System.Windows.Forms.TextBox
    Public WithEvents TDato_80 As System.Windows.Forms.TextBox
    Public WithEvents TDato_79 As System.Windows.Forms.TextBox
    Public WithEvents TDato_78 As System.Windows.Forms.TextBox
    Public WithEvents TDato_53 As System.Windows.Forms.TextBox
    Public WithEvents TDato_44 As System.Windows.Forms.TextBox
    Public WithEvents TDato_35 As System.Windows.Forms.TextBox
    Public WithEvents TDato_34 As System.Windows.Forms.TextBox
    Public WithEvents TDato_33 As System.Windows.Forms.TextBox
    Public WithEvents TDato_28 As System.Windows.Forms.TextBox
    Public WithEvents TDato_27 As System.Windows.Forms.TextBox
    Public WithEvents TDato_26 As System.Windows.Forms.TextBox
    Public WithEvents TDato_25 As System.Windows.Forms.TextBox
    Public WithEvents TDato_24 As System.Windows.Forms.TextBox
    Public WithEvents TDato_23 As System.Windows.Forms.TextBox
    Public WithEvents TDato_22 As System.Windows.Forms.TextBox
    Public WithEvents TDato_21 As System.Windows.Forms.TextBox

End Class

End Namespace
