' Handles the form's load and exit events. On load it fills the filter combo box and calls
' MontaECF; on exit it may offer to save CPF/CNPJ edits from tab14 through Arquivos.AtualizaCPF,
' then closes the form.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.RFDConfig
Imports SAT
Imports System.XML

Partial Public Class frm05
    Inherits System.Windows.Forms.Form

    Private Sub frm05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbFiltroE15.Items.Clear()
        cmbFiltroE15.Items.Add("<tudo>")
        cmbFiltroE15.Items.Add("COO")

        cmbFiltroE15.Items.Add("Totalizador")

        ' The "Erro:10" filter option appears only when FiltroErro10 is set.
        If FiltroErro10 Then
            cmbFiltroE15.Items.Add("Erro:10")
        End If
        cmbFiltroE15.SelectedIndex = 0
        MontaECF()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Dim Teste As Boolean = False
        If My.Settings.EstaServidorHistorico = "S" Then
            'não tem gravação
        Else
            ' Saving is offered only when ArquivoFonte is blank. Red text marks an edited row, and
            ' the first one found prompts once and stops the scan.
            If ArquivoFonte.Trim.Length = 0 Then
                For I As Integer = 0 To tab14.Rows.Count - 1
                    If tab14.Rows(I).DefaultCellStyle.ForeColor = Color.Red Then
                        Teste = MsgBox("Salvar os CPFs Alterados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes
                        If Teste Then
                            Teste = True
                        End If
                        Exit For
                    End If
                Next
            End If
            If Teste Then
                Dim Arquivo As String = ""
                ' Copies the current movement's identification fields before calling AtualizaCPF.
                Dim Al As New Arquivos
                Al.Identificacao = Identificacao
                Al.Modelo = Modelo
                Al.NroFabricacao = NroFabricacao
                Al.DataMovimento = DataMovimento
                Al.DataMovimentoAte = DataMovimentoAte
                Al.SeqRecepcao = SeqRecepcao

                ' A failed update is reported, but the form still closes.
                If Not Al.AtualizaCPF(tab14) Then
                    MsgBox("CPFs/CNPJs Não Foram Atualizados", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If
        End If

        Me.Close()
        Me.Dispose()
    End Sub
End Class
