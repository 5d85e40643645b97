Public Class IcmsIpiTests

    ''' <summary>Raises CellEnter of the form's adjustment grid on the row given, as the grid does when a row is picked.</summary>
    Private Shared Sub EntraNaLinha(ByVal Tela As System.Windows.Forms.Form, ByVal Linha As Integer)
        Dim Metodo = Tela.GetType.GetMethod("DataGridView1_CellEnter", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Metodo.Invoke(Tela, New Object() {Nothing, New System.Windows.Forms.DataGridViewCellEventArgs(0, Linha)})
    End Sub

    ''' <summary>A control of the screen by its name (the designer declares them Friend).</summary>
    Private Shared Function Controle(Of T As System.Windows.Forms.Control)(ByVal Tela As System.Windows.Forms.Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True)(0), T)
    End Function

    Private Shared Function TelaC597ComUmItem() As TorreNo.frmGerarC597
        Dim Tela As New TorreNo.frmGerarC597
        For Each Coluna In {"NUM_DOC", "C170_VL_BC_ICMSOriginal", "C170_ALIQ_ICMS", "C170_VL_ICMS", "C170_VL_BC_ICMS_ST", "C170_ALIQ_ST", "C170_VL_ICMS_ST"}
            Controle(Of System.Windows.Forms.DataGridView)(Tela, "DataGridView1").Columns.Add(Coluna, Coluna)
        Next
        Controle(Of System.Windows.Forms.DataGridView)(Tela, "DataGridView1").AllowUserToAddRows = False
        Controle(Of System.Windows.Forms.DataGridView)(Tela, "DataGridView1").Rows.Add("123", 1000D, 18D, 180D, 1200D, 12D, 144D)
        Return Tela
    End Function

    <Fact>
    Public Sub GerarC597_LinhaEscolhidaPoeOsValoresDoICMSProprioNaTela()
        Using Tela = TelaC597ComUmItem()
            Controle(Of System.Windows.Forms.RadioButton)(Tela, "RdICMSPropio").Checked = True
            EntraNaLinha(Tela, 0)
            Assert.Equal(Format(1000D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text)
            Assert.Equal(Format(18D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_ALIQ_ICMS").Text)
            Assert.Equal(Format(180D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_ICMS").Text)
        End Using
    End Sub

    <Fact>
    Public Sub GerarC597_ComICMSSTEscolhidoPoeOsValoresDaSubstituicao()
        Using Tela = TelaC597ComUmItem()
            Controle(Of System.Windows.Forms.RadioButton)(Tela, "RdICMSST").Checked = True
            EntraNaLinha(Tela, 0)
            Assert.Equal(Format(1200D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text)
            Assert.Equal(Format(144D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_ICMS").Text)
        End Using
    End Sub

    <Fact>
    Public Sub GerarC197_GradeDosProcessadosSemColunasDeSTDaZeroNaSubstituicao()
        Using Tela As New TorreNo.frmGerarC197
            For Each Coluna In {"NUM_DOC", "VL_BC_ICMS", "ALIQ_ICMS", "C170_VL_ICMS", "VL_OUTROS"}
                Controle(Of System.Windows.Forms.DataGridView)(Tela, "DataGridView1").Columns.Add(Coluna, Coluna)
            Next
            Controle(Of System.Windows.Forms.DataGridView)(Tela, "DataGridView1").AllowUserToAddRows = False
            Controle(Of System.Windows.Forms.DataGridView)(Tela, "DataGridView1").Rows.Add("9", 500D, 12D, 60D, DBNull.Value)
            Controle(Of System.Windows.Forms.RadioButton)(Tela, "RdICMSST").Checked = True
            EntraNaLinha(Tela, 0)
            Assert.Equal("0,00", Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text)
            Assert.Equal("0,00", Controle(Of System.Windows.Forms.TextBox)(Tela, "txtVL_OUTROS").Text)
            Controle(Of System.Windows.Forms.RadioButton)(Tela, "RdICMSPropio").Checked = True
            EntraNaLinha(Tela, 0)
            Assert.Equal(Format(500D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text)
        End Using
    End Sub

End Class
