Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports StrLib.General
Imports CalriRia
Imports CalriRia.Class_forms

Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form

#Region "Component Designer generated"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FArticulosEditar))
        Me.FrBase = New System.Windows.Forms.GroupBox()
        Me.CoTipoUd = New System.Windows.Forms.ComboBox()
        Me.SL_ClaseArticulo = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SL_Familia = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LClaseArticulo = New System.Windows.Forms.Label()
        Me.BVinculos = New System.Windows.Forms.Button()
        Me.SL_TipoArticulo = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LTipoIva = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.CoUd = New System.Windows.Forms.ComboBox()
        Me.TDato_13 = New System.Windows.Forms.TextBox()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TUdFact = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BCodigoArticulo = New System.Windows.Forms.Button()
        Me.BUdFact = New System.Windows.Forms.Button()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.FrPrincipal = New System.Windows.Forms.GroupBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.SL_TipoEscPT = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView9 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SL_TipoEscMP = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.SL_TipoAux = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GrTerceroInterno = New System.Windows.Forms.GroupBox()
        Me.BTerceroInterno = New System.Windows.Forms.Button()
        Me.TTerceroInterno = New System.Windows.Forms.TextBox()
        Me.LTerceroInterno = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TDato_60 = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TCodigoEq = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TTiposCaja = New System.Windows.Forms.TextBox()
        Me.BTiposCaja = New System.Windows.Forms.Button()
        Me.LTiposCaja = New System.Windows.Forms.Label()
        Me.TCajasPale = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.TEnvase = New System.Windows.Forms.TextBox()
        Me.BEnvase = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TDato_18 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TDato_65 = New System.Windows.Forms.TextBox()
        Me.TDato_62 = New System.Windows.Forms.TextBox()
        Me.TDato_63 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TTipoCaja = New System.Windows.Forms.TextBox()
        Me.BTipoCaja = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TFactorCalculoUd = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.TDato_17 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ChPesoFijo1 = New System.Windows.Forms.CheckBox()
        Me.TDato_54 = New System.Windows.Forms.TextBox()
        Me.TDato_36 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.TDiasRetirada = New System.Windows.Forms.TextBox()
        Me.TArtEqCong = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.TArtEqFresco = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.TDato_11 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LDiasPref = New System.Windows.Forms.Label()
        Me.TDato_12 = New System.Windows.Forms.TextBox()
        Me.TDiasPref = New System.Windows.Forms.TextBox()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChMaquila = New System.Windows.Forms.CheckBox()
        Me.EsEnvase = New System.Windows.Forms.CheckBox()
        Me.ChInterno = New System.Windows.Forms.CheckBox()
        Me.ChIntermedio = New System.Windows.Forms.CheckBox()
        Me.ChInversion = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ChCuarteoEntrada = New System.Windows.Forms.CheckBox()
        Me.ChCuarteoSalida = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChStockPorSaldos = New System.Windows.Forms.CheckBox()
        Me.ChPesajeDeposito = New System.Windows.Forms.CheckBox()
        Me.ChAlmacenMecalux = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChMatPrimaEtCont = New System.Windows.Forms.CheckBox()
        Me.ChPLU_EtCont = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChDatos_2 = New System.Windows.Forms.CheckBox()
        Me.ChDatos_3 = New System.Windows.Forms.CheckBox()
        Me.ChDatos_6 = New System.Windows.Forms.CheckBox()
        Me.ChDatos_1 = New System.Windows.Forms.CheckBox()
        Me.ChPedidosVenta = New System.Windows.Forms.CheckBox()
        Me.ChDatos_0 = New System.Windows.Forms.CheckBox()
        Me.TDato_72 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabProduccion1 = New System.Windows.Forms.TabPage()
        Me.FrProduccion = New System.Windows.Forms.GroupBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Ch_CYE_GenerarLotes = New DevExpress.XtraEditors.CheckEdit()
        Me.SL_CYE_CriterioCambioLote = New DorraLor.StrSearchLookupEdit()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ChProduccionAStock = New System.Windows.Forms.CheckBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TPorcProdAdicional = New System.Windows.Forms.TextBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.SL_LineaPr = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.BUdProd = New System.Windows.Forms.Button()
        Me.LUdProd = New System.Windows.Forms.Label()
        Me.TUdProd = New System.Windows.Forms.TextBox()
        Me.SL_SerieProduccion = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GrControlEntrTransf = New System.Windows.Forms.GroupBox()
        Me.BMarcasPosibles = New System.Windows.Forms.Button()
        Me.BMatPrimaPosibles = New System.Windows.Forms.Button()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.TMarcasPosibles = New System.Windows.Forms.TextBox()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.TMatPrimaPosibles = New System.Windows.Forms.TextBox()
        Me.GrOrdenesProduccion = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.SL_TipoAnimal = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView10 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LTipoAnimal = New System.Windows.Forms.Label()
        Me.LComandoVoz = New System.Windows.Forms.Label()
        Me.TComandoVoz = New System.Windows.Forms.TextBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.BArtGenerico = New System.Windows.Forms.Button()
        Me.TArtGenerico = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.TRango = New System.Windows.Forms.TextBox()
        Me.BRango = New System.Windows.Forms.Button()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.TDato_29 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TDato_30 = New System.Windows.Forms.TextBox()
        Me.TDato_32 = New System.Windows.Forms.TextBox()
        Me.TDato_31 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.TDato_95 = New System.Windows.Forms.TextBox()
        Me.TDato_92 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TDato_49 = New System.Windows.Forms.TextBox()
        Me.TDato_50 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TabEtiquetado1 = New System.Windows.Forms.TabPage()
        Me.FrEtiquetado = New System.Windows.Forms.GroupBox()
        Me.TEtiquetaPale = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BClasePeso = New System.Windows.Forms.Button()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.TClasePeso = New System.Windows.Forms.TextBox()
        Me.GrEstructura = New System.Windows.Forms.GroupBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.TPvpFijo = New System.Windows.Forms.TextBox()
        Me.TPesoFijo = New System.Windows.Forms.TextBox()
        Me.ChPesoFijo2 = New System.Windows.Forms.CheckBox()
        Me.ChPvpFijo = New System.Windows.Forms.CheckBox()
        Me.TDato_57 = New System.Windows.Forms.TextBox()
        Me.TDato_16 = New System.Windows.Forms.TextBox()
        Me.TDato_15 = New System.Windows.Forms.TextBox()
        Me.TDato_96 = New System.Windows.Forms.TextBox()
        Me.TDato_78 = New System.Windows.Forms.TextBox()
        Me.TDato_53 = New System.Windows.Forms.TextBox()
        Me.TDato_44 = New System.Windows.Forms.TextBox()
        Me.TDato_35 = New System.Windows.Forms.TextBox()
        Me.TDato_34 = New System.Windows.Forms.TextBox()
        Me.TDato_33 = New System.Windows.Forms.TextBox()
        Me.TDato_14 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TabTextos = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TDato_88 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TDato_87 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TDato_86 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TDato_85 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TDato_84 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TDato_83 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TDato_82 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TDato_81 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TDato_80 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TDato_79 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TDato_19 = New System.Windows.Forms.TextBox()
        Me.TDato_28 = New System.Windows.Forms.TextBox()
        Me.TDato_20 = New System.Windows.Forms.TextBox()
        Me.TDato_27 = New System.Windows.Forms.TextBox()
        Me.TDato_21 = New System.Windows.Forms.TextBox()
        Me.TDato_26 = New System.Windows.Forms.TextBox()
        Me.TDato_22 = New System.Windows.Forms.TextBox()
        Me.TDato_25 = New System.Windows.Forms.TextBox()
        Me.TDato_23 = New System.Windows.Forms.TextBox()
        Me.TDato_24 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FrIdiomas = New System.Windows.Forms.GroupBox()
        Me.TDato_10 = New System.Windows.Forms.TextBox()
        Me.TDato_9 = New System.Windows.Forms.TextBox()
        Me.TDato_8 = New System.Windows.Forms.TextBox()
        Me.TDato_7 = New System.Windows.Forms.TextBox()
        Me.TDato_6 = New System.Windows.Forms.TextBox()
        Me.TDato_5 = New System.Windows.Forms.TextBox()
        Me.TDato_4 = New System.Windows.Forms.TextBox()
        Me.TDato_3 = New System.Windows.Forms.TextBox()
        Me.LIdioma9 = New System.Windows.Forms.Label()
        Me.LIdioma8 = New System.Windows.Forms.Label()
        Me.LIdioma7 = New System.Windows.Forms.Label()
        Me.LIdioma6 = New System.Windows.Forms.Label()
        Me.LIdioma5 = New System.Windows.Forms.Label()
        Me.LIdioma4 = New System.Windows.Forms.Label()
        Me.LIdioma3 = New System.Windows.Forms.Label()
        Me.LIdioma2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.FrVarios = New System.Windows.Forms.GroupBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.BCodEstadEstado = New System.Windows.Forms.Button()
        Me.LDescripcionEstadistica = New System.Windows.Forms.Label()
        Me.TDato_75 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TDato_42 = New System.Windows.Forms.TextBox()
        Me.ImageArticulo = New System.Windows.Forms.PictureBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.FrCompras = New System.Windows.Forms.GroupBox()
        Me.ChRecepcionDesglosarPesadas = New System.Windows.Forms.CheckBox()
        Me.GrMRP = New DevExpress.XtraEditors.GroupControl()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.GrDiasCompra = New DevExpress.XtraEditors.GroupControl()
        Me.ChMrp_Rec_D = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMrp_Rec_S = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMrp_Rec_V = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMrp_Rec_J = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMrp_Rec_X = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMrp_Rec_M = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMrp_Rec_L = New DevExpress.XtraEditors.CheckEdit()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.TDato_68 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.BUdCompra = New System.Windows.Forms.Button()
        Me.LUdCompra = New System.Windows.Forms.Label()
        Me.TUdCompra = New System.Windows.Forms.TextBox()
        Me.SL_TipoIvaCompras = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TPCaducidadMinima = New System.Windows.Forms.TextBox()
        Me.LPCaducidadMinima = New System.Windows.Forms.Label()
        Me.BAlbCFichaCalidad = New System.Windows.Forms.Button()
        Me.TAlbCFichaCalidad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TDato_76 = New System.Windows.Forms.TextBox()
        Me.TDato_73 = New System.Windows.Forms.TextBox()
        Me.TDato_71 = New System.Windows.Forms.TextBox()
        Me.TDato_70 = New System.Windows.Forms.TextBox()
        Me.TDato_39 = New System.Windows.Forms.TextBox()
        Me.TDato_41 = New System.Windows.Forms.TextBox()
        Me.TDato_37 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.SSTabDeposito = New System.Windows.Forms.TabPage()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.TDato_67 = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.BKJStock = New System.Windows.Forms.Button()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.TDato_66 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TFechaMecalux = New System.Windows.Forms.TextBox()
        Me.LFechaMecalux = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.FrDeposito = New System.Windows.Forms.GroupBox()
        Me.TDato_52 = New System.Windows.Forms.TextBox()
        Me.TDato_43 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabControlVentas = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.FrVentas = New System.Windows.Forms.GroupBox()
        Me.TArtMaquila = New System.Windows.Forms.TextBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.SL_TipoIvaVentas = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TPorcErrPeso = New System.Windows.Forms.TextBox()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.ChAlbVLineaPorCadaUd = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.ChExpEan128CalcCajas = New System.Windows.Forms.CheckBox()
        Me.ChReemplazarPEsoBultos = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Peso = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.TFamProve = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.ChPocketPc = New System.Windows.Forms.CheckBox()
        Me.TTipoMP = New System.Windows.Forms.TextBox()
        Me.TUdExpedicion = New System.Windows.Forms.TextBox()
        Me.BUdExpedicion = New System.Windows.Forms.Button()
        Me.TDato_74 = New System.Windows.Forms.TextBox()
        Me.TDato_69 = New System.Windows.Forms.TextBox()
        Me.TDato_59 = New System.Windows.Forms.TextBox()
        Me.TDato_56 = New System.Windows.Forms.TextBox()
        Me.TDato_55 = New System.Windows.Forms.TextBox()
        Me.TDato_51 = New System.Windows.Forms.TextBox()
        Me.TDato_47 = New System.Windows.Forms.TextBox()
        Me.TDato_46 = New System.Windows.Forms.TextBox()
        Me.TDato_45 = New System.Windows.Forms.TextBox()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.BTipoMp = New System.Windows.Forms.Button()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.LV_Sust = New System.Windows.Forms.ListView()
        Me.BRehacerLista = New System.Windows.Forms.Button()
        Me.BSustNuevo = New System.Windows.Forms.Button()
        Me.BSustEditar = New System.Windows.Forms.Button()
        Me.BSustBorrar = New System.Windows.Forms.Button()
        Me.TabContabilidad = New System.Windows.Forms.TabPage()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TDato_93 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TDato_94 = New System.Windows.Forms.TextBox()
        Me.TabMatanza = New System.Windows.Forms.TabPage()
        Me.BTipoClasifMatanza = New System.Windows.Forms.Button()
        Me.TTipoClasifMatanza = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TabPageObservacion = New System.Windows.Forms.TabPage()
        Me.TObservaciones = New System.Windows.Forms.TextBox()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.TUsuarioAnulacion = New System.Windows.Forms.TextBox()
        Me.TFechaAnulacion = New System.Windows.Forms.TextBox()
        Me.LFechaAnulacion = New System.Windows.Forms.Label()
        Me.LUsuarioAnulacion = New System.Windows.Forms.Label()
        Me.TUsuarioModifica = New System.Windows.Forms.TextBox()
        Me.TFechaModifica = New System.Windows.Forms.TextBox()
        Me.LFechaModifica = New System.Windows.Forms.Label()
        Me.LUsuarioModifica = New System.Windows.Forms.Label()
        Me.TFechaExport = New System.Windows.Forms.TextBox()
        Me.TUsuarioAlta = New System.Windows.Forms.TextBox()
        Me.TFechaAlta = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LCampo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabPagePaletizado = New System.Windows.Forms.TabPage()
        Me.SL_CodArticuloPalet = New DorraLor.StrSearchLookupEdit()
        Me.FrBase.SuspendLayout()
        CType(Me.SL_ClaseArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_Familia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_TipoArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.FrPrincipal.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        CType(Me.SL_TipoEscPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_TipoEscMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.SL_TipoAux.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTerceroInterno.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.TArtEqCong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArtEqFresco.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabProduccion1.SuspendLayout()
        Me.FrProduccion.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.Ch_CYE_GenerarLotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_LineaPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_SerieProduccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrControlEntrTransf.SuspendLayout()
        Me.GrOrdenesProduccion.SuspendLayout()
        CType(Me.SL_TipoAnimal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.TabEtiquetado1.SuspendLayout()
        Me.FrEtiquetado.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrEstructura.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.TabTextos.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.FrIdiomas.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.FrVarios.SuspendLayout()
        CType(Me.ImageArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.FrCompras.SuspendLayout()
        CType(Me.GrMRP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrMRP.SuspendLayout()
        CType(Me.GrDiasCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDiasCompra.SuspendLayout()
        CType(Me.ChMrp_Rec_D.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMrp_Rec_S.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMrp_Rec_V.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMrp_Rec_J.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMrp_Rec_X.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMrp_Rec_M.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMrp_Rec_L.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL_TipoIvaCompras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTabDeposito.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.FrDeposito.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabControlVentas.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.FrVentas.SuspendLayout()
        CType(Me.SL_TipoIvaVentas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabContabilidad.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabMatanza.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPageObservacion.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabPagePaletizado.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrBase
        '
        Me.FrBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrBase.BackColor = System.Drawing.SystemColors.Control
        Me.FrBase.Controls.Add(Me.CoTipoUd)
        Me.FrBase.Controls.Add(Me.SL_ClaseArticulo)
        Me.FrBase.Controls.Add(Me.SL_Familia)
        Me.FrBase.Controls.Add(Me.LClaseArticulo)
        Me.FrBase.Controls.Add(Me.BVinculos)
        Me.FrBase.Controls.Add(Me.SL_TipoArticulo)
        Me.FrBase.Controls.Add(Me.LTipoIva)
        Me.FrBase.Controls.Add(Me.Label37)
        Me.FrBase.Controls.Add(Me.CoUd)
        Me.FrBase.Controls.Add(Me.TDato_13)
        Me.FrBase.Controls.Add(Me.TNombre)
        Me.FrBase.Controls.Add(Me.TCodigo)
        Me.FrBase.Controls.Add(Me.Label9)
        Me.FrBase.Controls.Add(Me.Label6)
        Me.FrBase.Controls.Add(Me.TUdFact)
        Me.FrBase.Controls.Add(Me.Label3)
        Me.FrBase.Controls.Add(Me.Label2)
        Me.FrBase.Controls.Add(Me.Label1)
        Me.FrBase.Controls.Add(Me.BCodigoArticulo)
        Me.FrBase.Controls.Add(Me.BUdFact)
        Me.FrBase.Controls.Add(Me.Label94)
        Me.FrBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrBase.Location = New System.Drawing.Point(8, 8)
        Me.FrBase.Name = "FrBase"
        Me.FrBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrBase.Size = New System.Drawing.Size(652, 107)
        Me.FrBase.TabIndex = 1
        Me.FrBase.TabStop = False
        Me.FrBase.Text = "Datos básicos de artículos"
        '
        'CoTipoUd
        '
        Me.CoTipoUd.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoUd.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoUd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoUd.DropDownWidth = 300
        Me.CoTipoUd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoUd.Location = New System.Drawing.Point(326, 83)
        Me.CoTipoUd.Name = "CoTipoUd"
        Me.CoTipoUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoUd.Size = New System.Drawing.Size(43, 21)
        Me.CoTipoUd.TabIndex = 240
        Me.CoTipoUd.Tag = ""
        '
        'SL_ClaseArticulo
        '
        Me.SL_ClaseArticulo.Location = New System.Drawing.Point(531, 61)
        Me.SL_ClaseArticulo.Name = "SL_ClaseArticulo"
        Me.SL_ClaseArticulo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_ClaseArticulo.Properties.PopupView = Me.GridView5
        Me.SL_ClaseArticulo.Size = New System.Drawing.Size(113, 20)
        Me.SL_ClaseArticulo.TabIndex = 213
        Me.SL_ClaseArticulo.Tag = "CLASE"
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'SL_Familia
        '
        Me.SL_Familia.Location = New System.Drawing.Point(79, 61)
        Me.SL_Familia.Name = "SL_Familia"
        Me.SL_Familia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_Familia.Properties.PopupView = Me.GridView3
        Me.SL_Familia.Size = New System.Drawing.Size(238, 20)
        Me.SL_Familia.TabIndex = 239
        Me.SL_Familia.Tag = "FAMILIA"
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'LClaseArticulo
        '
        Me.LClaseArticulo.AutoSize = True
        Me.LClaseArticulo.BackColor = System.Drawing.Color.Transparent
        Me.LClaseArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LClaseArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LClaseArticulo.Location = New System.Drawing.Point(489, 64)
        Me.LClaseArticulo.Name = "LClaseArticulo"
        Me.LClaseArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LClaseArticulo.Size = New System.Drawing.Size(33, 13)
        Me.LClaseArticulo.TabIndex = 212
        Me.LClaseArticulo.Text = "Clase"
        '
        'BVinculos
        '
        Me.BVinculos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BVinculos.Image = My.Resources.Imagenes.link
        Me.BVinculos.Location = New System.Drawing.Point(611, 13)
        Me.BVinculos.Name = "BVinculos"
        Me.BVinculos.Size = New System.Drawing.Size(33, 23)
        Me.BVinculos.TabIndex = 120
        Me.BVinculos.UseVisualStyleBackColor = True
        '
        'SL_TipoArticulo
        '
        Me.SL_TipoArticulo.Location = New System.Drawing.Point(394, 62)
        Me.SL_TipoArticulo.Name = "SL_TipoArticulo"
        Me.SL_TipoArticulo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_TipoArticulo.Properties.PopupView = Me.GridView2
        Me.SL_TipoArticulo.Size = New System.Drawing.Size(89, 20)
        Me.SL_TipoArticulo.TabIndex = 211
        Me.SL_TipoArticulo.Tag = "TIPO_ARTICULO"
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LTipoIva
        '
        Me.LTipoIva.AutoSize = True
        Me.LTipoIva.BackColor = System.Drawing.Color.Transparent
        Me.LTipoIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoIva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoIva.Location = New System.Drawing.Point(421, 18)
        Me.LTipoIva.Name = "LTipoIva"
        Me.LTipoIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoIva.Size = New System.Drawing.Size(13, 13)
        Me.LTipoIva.TabIndex = 238
        Me.LTipoIva.Text = ".."
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(323, 65)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(67, 13)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "Tipo artículo"
        '
        'CoUd
        '
        Me.CoUd.BackColor = System.Drawing.SystemColors.Window
        Me.CoUd.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUd.Location = New System.Drawing.Point(79, 84)
        Me.CoUd.Name = "CoUd"
        Me.CoUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUd.Size = New System.Drawing.Size(113, 21)
        Me.CoUd.TabIndex = 14
        Me.CoUd.Tag = ""
        '
        'TDato_13
        '
        Me.TDato_13.AcceptsReturn = True
        Me.TDato_13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_13.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_13.Location = New System.Drawing.Point(531, 84)
        Me.TDato_13.MaxLength = 0
        Me.TDato_13.Name = "TDato_13"
        Me.TDato_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_13.Size = New System.Drawing.Size(113, 20)
        Me.TDato_13.TabIndex = 16
        Me.TDato_13.Tag = "FECHA_BLOQUEO"
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(79, 39)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(565, 20)
        Me.TNombre.TabIndex = 4
        Me.TNombre.Tag = "NOMBRE"
        '
        'TCodigo
        '
        Me.TCodigo.AcceptsReturn = True
        Me.TCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.TCodigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodigo.Location = New System.Drawing.Point(79, 17)
        Me.TCodigo.MaxLength = 0
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodigo.Size = New System.Drawing.Size(99, 20)
        Me.TCodigo.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(447, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Fecha bloqueo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Uds"
        '
        'TUdFact
        '
        Me.TUdFact.AcceptsReturn = True
        Me.TUdFact.BackColor = System.Drawing.SystemColors.Window
        Me.TUdFact.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUdFact.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUdFact.Location = New System.Drawing.Point(243, 84)
        Me.TUdFact.MaxLength = 0
        Me.TUdFact.Name = "TUdFact"
        Me.TUdFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUdFact.Size = New System.Drawing.Size(41, 20)
        Me.TUdFact.TabIndex = 146
        Me.TUdFact.Tag = "UD_FACT"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Familia"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Nombre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Código"
        '
        'BCodigoArticulo
        '
        Me.BCodigoArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BCodigoArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodigoArticulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCodigoArticulo.ForeColor = System.Drawing.SystemColors.Control
        Me.BCodigoArticulo.Image = My.Resources.Imagenes.FindHS
        Me.BCodigoArticulo.Location = New System.Drawing.Point(184, 17)
        Me.BCodigoArticulo.Name = "BCodigoArticulo"
        Me.BCodigoArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodigoArticulo.Size = New System.Drawing.Size(24, 21)
        Me.BCodigoArticulo.TabIndex = 17
        Me.BCodigoArticulo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCodigoArticulo.UseVisualStyleBackColor = False
        Me.BCodigoArticulo.Visible = False
        '
        'BUdFact
        '
        Me.BUdFact.BackColor = System.Drawing.SystemColors.Control
        Me.BUdFact.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUdFact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUdFact.Location = New System.Drawing.Point(284, 83)
        Me.BUdFact.Name = "BUdFact"
        Me.BUdFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUdFact.Size = New System.Drawing.Size(33, 21)
        Me.BUdFact.TabIndex = 147
        Me.BUdFact.Text = "..."
        Me.BUdFact.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUdFact.UseVisualStyleBackColor = False
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Location = New System.Drawing.Point(198, 88)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label94.Size = New System.Drawing.Size(43, 13)
        Me.Label94.TabIndex = 237
        Me.Label94.Text = "Tipo ud"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.BackColor = System.Drawing.Color.Transparent
        Me.Label137.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label137.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label137.Location = New System.Drawing.Point(9, 38)
        Me.Label137.Name = "Label137"
        Me.Label137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label137.Size = New System.Drawing.Size(95, 13)
        Me.Label137.TabIndex = 11
        Me.Label137.Text = "Tipo de iva ventas"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.BackColor = System.Drawing.Color.Transparent
        Me.Label136.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label136.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label136.Location = New System.Drawing.Point(35, 57)
        Me.Label136.Name = "Label136"
        Me.Label136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label136.Size = New System.Drawing.Size(103, 13)
        Me.Label136.TabIndex = 9
        Me.Label136.Text = "Tipo de iva compras"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(664, 62)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(116, 37)
        Me.BCancelar.TabIndex = 117
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Imagenes.Aceptar_16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(664, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(116, 45)
        Me.BCerrar.TabIndex = 116
        Me.BCerrar.Text = "(F3) &Aceptar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me.TabPage0)
        Me.SSTab1.Controls.Add(Me.TabPage6)
        Me.SSTab1.Controls.Add(Me.TabPage2)
        Me.SSTab1.Controls.Add(Me.TabPage3)
        Me.SSTab1.Controls.Add(Me.TabPage5)
        Me.SSTab1.Controls.Add(Me.SSTabDeposito)
        Me.SSTab1.Controls.Add(Me.TabPage7)
        Me.SSTab1.Controls.Add(Me.TabPage8)
        Me.SSTab1.Controls.Add(Me.TabContabilidad)
        Me.SSTab1.Controls.Add(Me.TabMatanza)
        Me.SSTab1.Controls.Add(Me.TabPageObservacion)
        Me.SSTab1.Controls.Add(Me.TabLog)
        Me.SSTab1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(8, 121)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(764, 512)
        Me.SSTab1.TabIndex = 119
        '
        'TabPage0
        '
        Me.TabPage0.Controls.Add(Me.FrPrincipal)
        Me.TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(756, 486)
        Me.TabPage0.TabIndex = 0
        Me.TabPage0.Text = "Principal"
        Me.TabPage0.UseVisualStyleBackColor = True
        '
        'FrPrincipal
        '
        Me.FrPrincipal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.FrPrincipal.Controls.Add(Me.GroupBox22)
        Me.FrPrincipal.Controls.Add(Me.GroupBox19)
        Me.FrPrincipal.Controls.Add(Me.GrTerceroInterno)
        Me.FrPrincipal.Controls.Add(Me.GroupBox12)
        Me.FrPrincipal.Controls.Add(Me.GroupBox13)
        Me.FrPrincipal.Controls.Add(Me.GroupBox8)
        Me.FrPrincipal.Controls.Add(Me.GroupBox7)
        Me.FrPrincipal.Controls.Add(Me.GroupBox6)
        Me.FrPrincipal.Controls.Add(Me.GroupBox3)
        Me.FrPrincipal.Controls.Add(Me.TDato_72)
        Me.FrPrincipal.Controls.Add(Me.Label76)
        Me.FrPrincipal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrPrincipal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrPrincipal.Location = New System.Drawing.Point(4, 4)
        Me.FrPrincipal.Name = "FrPrincipal"
        Me.FrPrincipal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPrincipal.Size = New System.Drawing.Size(745, 476)
        Me.FrPrincipal.TabIndex = 17
        Me.FrPrincipal.TabStop = False
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label171)
        Me.GroupBox22.Controls.Add(Me.Label170)
        Me.GroupBox22.Controls.Add(Me.SL_TipoEscPT)
        Me.GroupBox22.Controls.Add(Me.SL_TipoEscMP)
        Me.GroupBox22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox22.Location = New System.Drawing.Point(540, 288)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(199, 79)
        Me.GroupBox22.TabIndex = 265
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Tipo de artículo en escandallos"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.BackColor = System.Drawing.Color.Transparent
        Me.Label171.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label171.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label171.Location = New System.Drawing.Point(4, 54)
        Me.Label171.Name = "Label171"
        Me.Label171.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label171.Size = New System.Drawing.Size(27, 13)
        Me.Label171.TabIndex = 215
        Me.Label171.Text = "P.T."
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.BackColor = System.Drawing.Color.Transparent
        Me.Label170.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label170.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label170.Location = New System.Drawing.Point(4, 28)
        Me.Label170.Name = "Label170"
        Me.Label170.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label170.Size = New System.Drawing.Size(29, 13)
        Me.Label170.TabIndex = 214
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
#End Region

End Class
End Namespace
