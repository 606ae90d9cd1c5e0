Imports System.Runtime.CompilerServices

Namespace StrTrazabilidad

    ' What 027's forms call on their editors and have nowhere: DorraLor's combo filling and F12
    ' picker written as the editors' own methods (co.ComboRellenar(...), t.CargarFuncionesMostrarF12()).
    Public Module ExtensionesXtraEditors

        <Extension()>
        Public Function ComboRellenar(ComboBE As DevExpress.XtraEditors.ComboBoxEdit, Valores() As String, Editable As Boolean,
                                      Optional ValorDefecto As String = "", Optional SoloSiEstaVacio As Boolean = False,
                                      Optional MantenerDatosExistentes As Boolean = False, Optional ColocarLineaEnBlanco As Boolean = False) As Boolean
            Return DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(ComboBE, Valores, Editable, ValorDefecto, SoloSiEstaVacio, MantenerDatosExistentes, ColocarLineaEnBlanco)
        End Function

        <Extension()>
        Public Function CargarFuncionesMostrarF12(Control As DevExpress.XtraEditors.ButtonEdit) As Boolean
            Return DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(Control)
        End Function

    End Module

End Namespace
