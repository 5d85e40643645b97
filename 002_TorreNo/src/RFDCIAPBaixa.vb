''' <summary>
''' A two-step dialog that records how an asset leaves the books. The caller sets CodigoBem,
''' Competencia, parcela and Desc before showing it. The user picks a movement type and date on the
''' first tab, and Button1 checks that the date falls in the competence month before switching to a
''' confirmation tab. Button3 confirms and leaves the two-letter code in TipoMov and the date in
''' DTMov, while Button2 or Button4 clears TipoMov so an empty value means no disposal.
''' </summary>
Public Class RFDCIAPBaixa

    Public TipoMov As String = ""
    Public DTMov As String = ""
    Public Competencia As String = ""
    Public parcela As String = ""
    Public CodigoBem As String = ""
    Public Desc As String = ""

    Private Sub RFDCIAPBaixa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbTipoMovimento.Items.Clear()
        cmbTipoMovimento.Items.Add("BA - Baixa do bem - fim do período de apropriação")
        cmbTipoMovimento.Items.Add("AT - Alienação e transferência")
        cmbTipoMovimento.Items.Add("PE - Perecimento, extravio ou deterioração")
        cmbTipoMovimento.Items.Add("OT - Outras saídas do imobilizado")
        cmbTipoMovimento.SelectedIndex = -1

        lblCodBem.Text = CodigoBem
        lblBem.Text = CodigoBem
        lblCompetencia.Text = Competencia
        lblComp.Text = Competencia
        lblDesc.Text = Desc
        lblDescBem.Text = Desc

        Button1.Enabled = False

        ' The confirmation tab is hidden until the date check passes.
        TabControl1.TabPages.Remove(Me.TabPage2)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim msg As String = ""

        msg = "O Bem n° " & CodigoBem & " será baixado na competência " & Competencia & " na parcela n° " & parcela & ". Deseja continuar?"

        If MsgBox(msg, MsgBoxStyle.OkCancel, "ATENÇÃO") = MsgBoxResult.Cancel Then
        Else

            ' The code is the first two characters of the item, so "AT - Alienação e
            ' transferência" gives "AT".
            TipoMov = Mid(cmbTipoMovimento.Text, 1, 2)
            DTMov = lblDataBaixa.Text
            Me.Close()
            Me.Dispose()

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, Button4.Click
        TipoMov = ""
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmbTipoMovimento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoMovimento.SelectedIndexChanged
        ' Selecting a movement type is what first enables Button1.
        Button1.Enabled = True
    End Sub


    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

        ' Both sides are set to the first of the month, so a competence of month 3 accepts any day
        ' in month 3 of that year.
        If CDate("01/" & dtpDataBaixa.Value.Month & "/" & dtpDataBaixa.Value.Year) <> CDate("01/" & Me.lblCompetencia.Text) Then
            MsgBox("Data da Baixa precisa ser no mesmo mês da competência do Bem.", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        lblTipoMov.Text = Me.cmbTipoMovimento.Text
        lblDataBaixa.Text = Me.dtpDataBaixa.Text
        TabControl1.TabPages.Remove(Me.TabPage1)
        TabControl1.TabPages.Add(Me.TabPage2)

    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        ' Clears the labels so a stale date can't become DTMov.
        lblTipoMov.Text = ""
        lblDataBaixa.Text = ""
        TabControl1.TabPages.Remove(Me.TabPage2)
        TabControl1.TabPages.Add(Me.TabPage1)

    End Sub
End Class
