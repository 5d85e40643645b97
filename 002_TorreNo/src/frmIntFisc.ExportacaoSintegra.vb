' Prepares the period pickers and form controls on load, and holds two private routines that copy
' the form's state into an exporter object (Sintegra or Contmatic) and then call its generate
' method. That state includes connection strings, the chosen period, company data, the output path
' and the register or document-type controls. Both routines read the same period pickers and
' txtCaminho, so those must be filled before either runs. Each passes ProgressBar1 and lblStatus
' so the exporter can report progress on this form.
Partial Public Class frmIntFisc
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A non-numeric year makes Val return 0, which falls to the Else branch. With the historic
        ' flag "S" and a chosen year Y, both pickers start on Jan 1 of Y and are limited to Jan 1
        ' through Dec 31 of Y.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            txtPeriodoDe.Value = "01/01/" & MySettingsExercicioEscolhido
            txtPeriodoDe.MinDate = "01/01/" & MySettingsExercicioEscolhido
            txtPeriodoDe.MaxDate = "31/12/" & MySettingsExercicioEscolhido
            txtPeriodoAte.Value = "01/01/" & MySettingsExercicioEscolhido
            txtPeriodoAte.MinDate = "01/01/" & MySettingsExercicioEscolhido
            txtPeriodoAte.MaxDate = "31/12/" & MySettingsExercicioEscolhido
        Else
            ' The period defaults to the current month. The "01/MM/yyyy" string becomes a Date
            ' through the current culture, so day-first order is assumed. The end is start plus
            ' one month minus one day, e.g. a February start ends on the 28th or 29th.
            CompetenciaInicial = "01/" & Format(Now, "MM/yyyy")
            txtPeriodoDe.Value = CompetenciaInicial
            txtPeriodoAte.Value = CompetenciaInicial.AddMonths(1).AddDays(-1)
        End If

        lblStatus.Text = ""
        txtPrimeiroLançamento.Enabled = False
        ' The integer 1 is implicitly converted to text.
        txtQtdeDeArquivosCriados.Text = 1

        lblHomologacaoG5.Visible = False

        cmbContimaticContabil.Visible = False
        ' These items are added on every load, while the combo itself stays hidden.
        cmbContimaticContabil.Items.Add("Layout Texto")
        cmbContimaticContabil.Items.Add("Layout Excel")

        Funcoes.CriaComboUF(cmbUF, True)

        ProgressBar1.Visible = False
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GerarSINTEGRA()
        Dim objSintegra As New Sintegra

        ' ConnectionStringDB and ConnectionStringCENTRALIZADOR receive the same setting.
        objSintegra.ConnectionStringSPED = Me.ConnectionStringSPED
        objSintegra.ConnectionStringCENTRALIZADOR = Me.MySettingsConnectionStringCENTRALIZADOR
        objSintegra.Procedure = "PrTorreNointegra"
        objSintegra.ConnectionStringDB = Me.MySettingsConnectionStringCENTRALIZADOR
        objSintegra.ConnectionStringMYGASGER = Me.MySettingsConnectionStringMYGASGER

        objSintegra.MySettingsUsuarioLogin = Me.MySettingsUsuarioLogin
        objSintegra.TSPED = Me.TSPED

        objSintegra.PeriodoDe = Me.txtPeriodoDe.Value
        objSintegra.PeriodoAte = Me.txtPeriodoAte.Value

        'Aqui pegamos os dados do registro 0000
        objSintegra.CaixaEntrada = Me.CaixaEntrada

        objSintegra.CaixaEntradaIE = Me.CaixaEntradaIE
        ' Only the text fields are uppercased. IE, UF, phone, number and CEP pass unchanged, and
        ' ToUpper fails if any of these properties is Nothing.
        objSintegra.CaixaEntradaNome = Me.CaixaEntradaNome.ToUpper
        objSintegra.CaixaEntradaCidade = Me.CaixaEntradaCidade.ToUpper
        objSintegra.CaixaEntradaUF = Me.CaixaEntradaUF
        objSintegra.CaixaEntradaFone = Me.CaixaEntradaFone
        objSintegra.CaixaEntradaEndereco = Me.CaixaEntradaEndereco.ToUpper
        objSintegra.CaixaEntradaNro = Me.CaixaEntradaNro
        objSintegra.CaixaEntradaComplemento = Me.CaixaEntradaComplemento.ToUpper
        objSintegra.CaixaEntradaBairro = Me.CaixaEntradaBairro.ToUpper
        objSintegra.CaixaEntradaCEP = Me.CaixaEntradaCEP
        objSintegra.CaixaEntradaContato = Me.CaixaEntradaContato.ToUpper

        objSintegra.Caminho = Me.txtCaminho.Text.Trim

        ' The checkbox controls themselves are handed over, not their Checked values, so the
        ' exporter reads their state when it runs.
        objSintegra.cbRegistro50 = Me.cbRegistro50
        objSintegra.cbRegistro51 = Me.cbRegistro51
        objSintegra.cbRegistro53 = Me.cbRegistro53
        objSintegra.cbRegistro54 = Me.cbRegistro54
        objSintegra.cbRegistro6M = Me.cbRegistro6M
        objSintegra.cbRegistro6A = Me.cbRegistro6A
        objSintegra.cbRegistro6I = Me.cbRegistro6I
        objSintegra.cbRegistro70 = Me.cbRegistro70
        objSintegra.cbRegistro74 = Me.cbRegistro74
        objSintegra.cbRegistro75 = Me.cbRegistro75

        objSintegra.GerarSINTEGRA(Me.ProgressBar1, Me.lblStatus)
    End Sub

    Private Sub GerarCONTMATIC()
        Dim objContmatic As New Contmatic

        ' Contmatic gets a single connection string, plus the document-type combo control itself
        ' rather than its selection.
        objContmatic.Procedure = "PrTORROREXGadgetIntFiscal"
        objContmatic.ConnectionString = Me.MySettingsConnectionStringCENTRALIZADOR
        objContmatic.IND_OPER = Me.IND_OPER
        objContmatic.PeriodoDe = Me.txtPeriodoDe.Value
        objContmatic.PeriodoAte = Me.txtPeriodoAte.Value
        objContmatic.CaixaEntrada = Me.CaixaEntrada
        objContmatic.CaixaEntradaUF = Me.CaixaEntradaUF
        objContmatic.Caminho = Me.txtCaminho.Text.Trim
        objContmatic.Apelido = Me.txtApelido.Text.Trim
        objContmatic.cmbTipoDocumento = Me.cmbTipoDocumento
        objContmatic.MySettingsConnectionStringMYGASGER = Me.MySettingsConnectionStringMYGASGER
        objContmatic.MySettingsUsuarioLogin = Me.MySettingsUsuarioLogin
        objContmatic.TSPED = Me.TSPED

        objContmatic.GerarCONTMATIC(Me.ProgressBar1, Me.lblStatus)
    End Sub

End Class
