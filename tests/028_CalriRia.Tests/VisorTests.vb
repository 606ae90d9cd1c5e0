' The weighing viewer (StrVisor) in its window (FrmVisor).
Public Class VisorTests

    ' A gross weight that the program sets (a tare applied, a weight shared out) is the one the
    ' viewer's weight box shows.
    <Fact>
    Public Sub ElPesoBrutoQueFijaElProgramaSeVeEnElVisor()
        Using b As New Base
            b.Sql("DELETE FROM TB_BASCULAS")
            Dim f = b.Mostrar(New FrmVisor(b.Core))
            Dim v As StrVisor = Base.Ctl(f, "StrVisor1")
            v.Logistica.PesoBrutoVisor = 12.5D
            Assert.Equal(12.5D, CDec(CType(Base.Ctl(v, "TPesoBrutoVisor"), Control).Text))
        End Using
    End Sub

    ' A viewer started straight from a weighing already made up starts and works on that weighing.
    <Fact>
    Public Sub UnVisorSeIniciaConUnaPesadaYaPreparada()
        Using b As New Base
            b.Sql("DELETE FROM TB_BASCULAS")
            Dim f = b.Mostrar(New Form)
            Dim v As New StrVisor
            f.Controls.Add(v)
            Dim l As New __Logistica(b.Core, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL, 0, "", 1, "", 0, 0, 0, False)
            Assert.True(v.IniciarVisor(l))
            Assert.Same(l, v.Logistica)
        End Using
    End Sub

    ' Touching the box type caption asks for the box type once.
    <Fact>
    Public Sub ElRotuloDelTipoDeCajaPreguntaUnaSolaVez()
        Using b As New Base
            b.Sql("DELETE FROM TB_BASCULAS")
            Dim f = b.Mostrar(New FrmVisor(b.Core))
            Dim v As StrVisor = Base.Ctl(f, "StrVisor1")
            v.Logistica = New __Logistica(b.Core, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ, 0, "", 0, "", 1, 0, 0, False)
            b.Dialogos.Vistos.Clear()
            Base.Clic(Base.Ctl(v, "LLTipoCaja"))
            Assert.Equal(1, b.Dialogos.Vistos.Count)
        End Using
    End Sub

End Class
