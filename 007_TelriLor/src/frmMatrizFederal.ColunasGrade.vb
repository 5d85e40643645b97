' Shows or hides four groups of DataGridView1 columns according to four checkboxes, and paints
' each group's cells with the back and fore colors of its own checkbox, so each checkbox also acts
' as a color key for its group. The checkboxes are the only inputs: their Checked state drives
' visibility, and their colors drive the cell styles. The grid must already hold its columns, and
' every name used below must be present, before the method is called. Three of the groups use the
' same twenty column stems and differ only by suffix: "0" for chkIndustria, no suffix for
' chkVarejo, and "2" for chkAtacado.
Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes over the same 73 columns, first visibility and then styling. Styles are
    ''' set on hidden columns too, so every column of a group looks the same whichever boxes are
    ''' ticked. Each name is looked up on its own, so a missing or renamed column raises an
    ''' exception at its line and leaves the columns before it already changed.
    ''' </summary>
    Private Sub AtivarColunasGrid()


        ' An unbound or not yet loaded grid has no columns, and every name lookup below would then
        ' fail. Returning early lets the method be called before the data arrives without raising
        ' an error.
        If DataGridView1.Columns.Count = 0 Then Exit Sub

        'ativa ou desativa colunas
        With DataGridView1
            'comuns
            .Columns("IPI").Visible = chkComuns.Checked
            ' With IPI above, the chkComuns group has 13 columns, and none of their names has a
            ' "0" or "2" twin. Unchecking chkComuns hides all 13 at once, whatever the other boxes
            ' say.
            .Columns("cEnq").Visible = chkComuns.Checked
            .Columns("ValorIPIPauta").Visible = chkComuns.Checked
            .Columns("IndicadorApuracaoIPI").Visible = chkComuns.Checked

            .Columns("LRealPISValor").Visible = chkComuns.Checked
            .Columns("LRealPISMonofasico").Visible = chkComuns.Checked

            .Columns("LPresPISValor").Visible = chkComuns.Checked
            .Columns("LPresPISMonofasico").Visible = chkComuns.Checked

            .Columns("LRealCOFINSValor").Visible = chkComuns.Checked
            .Columns("LRealCOFINSMonofasico").Visible = chkComuns.Checked

            .Columns("LPresCOFINSValor").Visible = chkComuns.Checked
            .Columns("LPresCOFINSMonofasico").Visible = chkComuns.Checked
            .Columns("UnidPISCofins").Visible = chkComuns.Checked


            ' These 20 chkIndustria columns end in "0". The same stems without a suffix belong to
            ' chkVarejo, and the stems with "2" belong to chkAtacado, so the three lists here and
            ' in the style pass run in parallel.
            .Columns("CSTIpi0").Visible = chkIndustria.Checked
            .Columns("LeiIPI0").Visible = chkIndustria.Checked
            .Columns("CSTPIS0").Visible = chkIndustria.Checked
            .Columns("CSTPisLP0").Visible = chkIndustria.Checked
            .Columns("LRealPISAliq0").Visible = chkIndustria.Checked
            .Columns("LPresPISAliq0").Visible = chkIndustria.Checked
            .Columns("CSTCOFINS0").Visible = chkIndustria.Checked
            .Columns("CSTCofinsLP0").Visible = chkIndustria.Checked
            .Columns("LRealCOFINSAliq0").Visible = chkIndustria.Checked
            .Columns("LPresCOFINSAliq0").Visible = chkIndustria.Checked

            .Columns("NatRecPIS0").Visible = chkIndustria.Checked
            .Columns("CSTPisSaida0").Visible = chkIndustria.Checked
            .Columns("CSTPisSaidaLP0").Visible = chkIndustria.Checked
            .Columns("LRealPISAliqSaida0").Visible = chkIndustria.Checked

            .Columns("NatRecCOFINS0").Visible = chkIndustria.Checked
            .Columns("CSTCOFINSSaida0").Visible = chkIndustria.Checked
            .Columns("CSTCofinsSaidaLP0").Visible = chkIndustria.Checked
            .Columns("LRealCOFINSAliqSaida0").Visible = chkIndustria.Checked
            .Columns("LeiPIS0").Visible = chkIndustria.Checked
            .Columns("LeiCOFINS0").Visible = chkIndustria.Checked


            ' For example, with chkVarejo unchecked and the other three boxes checked, these 20
            ' columns are hidden while 53 stay visible (13 + 20 + 20).
            .Columns("CSTIpi").Visible = chkVarejo.Checked
            .Columns("LeiIPI").Visible = chkVarejo.Checked
            .Columns("CSTPIS").Visible = chkVarejo.Checked
            .Columns("CSTPisLP").Visible = chkVarejo.Checked
            .Columns("LRealPISAliq").Visible = chkVarejo.Checked
            .Columns("LPresPISAliq").Visible = chkVarejo.Checked
            .Columns("CSTCOFINS").Visible = chkVarejo.Checked
            .Columns("CSTCofinsLP").Visible = chkVarejo.Checked
            .Columns("LRealCOFINSAliq").Visible = chkVarejo.Checked
            .Columns("LPresCOFINSAliq").Visible = chkVarejo.Checked
            .Columns("NatRecPIS").Visible = chkVarejo.Checked
            .Columns("CSTPisSaida").Visible = chkVarejo.Checked
            .Columns("CSTPisSaidaLP").Visible = chkVarejo.Checked
            .Columns("LRealPISAliqSaida").Visible = chkVarejo.Checked
            .Columns("NatRecCOFINS").Visible = chkVarejo.Checked
            .Columns("CSTCOFINSSaida").Visible = chkVarejo.Checked
            .Columns("CSTCofinsSaidaLP").Visible = chkVarejo.Checked
            .Columns("LRealCOFINSAliqSaida").Visible = chkVarejo.Checked
            .Columns("LeiPIS").Visible = chkVarejo.Checked
            .Columns("LeiCOFINS").Visible = chkVarejo.Checked

            ' The chkAtacado group holds the same 20 stems with a "2" suffix. Its visibility is
            ' independent of the other groups, so all four boxes may be ticked together and show
            ' all 73 columns.
            .Columns("CSTIpi2").Visible = chkAtacado.Checked
            .Columns("LeiIPI2").Visible = chkAtacado.Checked
            .Columns("CSTPIS2").Visible = chkAtacado.Checked
            .Columns("CSTPisLP2").Visible = chkAtacado.Checked
            .Columns("LRealPISAliq2").Visible = chkAtacado.Checked
            .Columns("LPresPISAliq2").Visible = chkAtacado.Checked
            .Columns("CSTCOFINS2").Visible = chkAtacado.Checked
            .Columns("CSTCofinsLP2").Visible = chkAtacado.Checked
            .Columns("LRealCOFINSAliq2").Visible = chkAtacado.Checked
            .Columns("LPresCOFINSAliq2").Visible = chkAtacado.Checked
            .Columns("NatRecPIS2").Visible = chkAtacado.Checked
            .Columns("CSTPisSaida2").Visible = chkAtacado.Checked
            .Columns("CSTPisSaidaLP2").Visible = chkAtacado.Checked
            .Columns("LRealPISAliqSaida2").Visible = chkAtacado.Checked
            .Columns("NatRecCOFINS2").Visible = chkAtacado.Checked
            .Columns("CSTCOFINSSaida2").Visible = chkAtacado.Checked
            .Columns("CSTCofinsSaidaLP2").Visible = chkAtacado.Checked
            .Columns("LRealCOFINSAliqSaida2").Visible = chkAtacado.Checked
            .Columns("LeiPIS2").Visible = chkAtacado.Checked
            .Columns("LeiCOFINS2").Visible = chkAtacado.Checked


            ' One style object per group is created on each call and assigned to every column of
            ' that group, so those columns share a single instance. Changing h1's BackColor
            ' afterwards would recolor all 20 chkIndustria columns at once. Colors are read when
            ' the method runs, so a later change to a checkbox color reaches the grid only when
            ' this method runs again.
            Dim h0 As New DataGridViewCellStyle
            h0.BackColor = chkComuns.BackColor
            h0.ForeColor = chkComuns.ForeColor

            Dim h1 As New DataGridViewCellStyle
            h1.BackColor = chkIndustria.BackColor
            h1.ForeColor = chkIndustria.ForeColor

            Dim h2 As New DataGridViewCellStyle
            h2.BackColor = chkVarejo.BackColor
            h2.ForeColor = chkVarejo.ForeColor

            Dim h3 As New DataGridViewCellStyle
            h3.BackColor = chkAtacado.BackColor
            h3.ForeColor = chkAtacado.ForeColor

            ' Assigning DefaultCellStyle replaces the column's previous default style object. Any
            ' format, alignment or font set there earlier no longer comes from it; only the two
            ' colors are set, and the rest is inherited from the grid.
            .Columns("IPI").DefaultCellStyle = h0
            .Columns("cEnq").DefaultCellStyle = h0
            .Columns("ValorIPIPauta").DefaultCellStyle = h0
            .Columns("IndicadorApuracaoIPI").DefaultCellStyle = h0

            .Columns("LRealPISValor").DefaultCellStyle = h0
            .Columns("LRealPISMonofasico").DefaultCellStyle = h0

            .Columns("LPresPISValor").DefaultCellStyle = h0
            .Columns("LPresPISMonofasico").DefaultCellStyle = h0

            .Columns("LRealCOFINSValor").DefaultCellStyle = h0
            .Columns("LRealCOFINSMonofasico").DefaultCellStyle = h0

            .Columns("LPresCOFINSValor").DefaultCellStyle = h0
            .Columns("LPresCOFINSMonofasico").DefaultCellStyle = h0
            .Columns("UnidPISCofins").DefaultCellStyle = h0


            ' The chkIndustria columns take h1, so they match chkIndustria's colors, in the same
            ' order as the visibility list above.
            .Columns("CSTIpi0").DefaultCellStyle = h1
            .Columns("LeiIPI0").DefaultCellStyle = h1
            .Columns("CSTPIS0").DefaultCellStyle = h1
            .Columns("CSTPisLP0").DefaultCellStyle = h1
            .Columns("LRealPISAliq0").DefaultCellStyle = h1
            .Columns("LPresPISAliq0").DefaultCellStyle = h1
            .Columns("CSTCOFINS0").DefaultCellStyle = h1
            .Columns("CSTCofinsLP0").DefaultCellStyle = h1
            .Columns("LRealCOFINSAliq0").DefaultCellStyle = h1
            .Columns("LPresCOFINSAliq0").DefaultCellStyle = h1

            .Columns("NatRecPIS0").DefaultCellStyle = h1
            .Columns("CSTPisSaida0").DefaultCellStyle = h1
            .Columns("CSTPisSaidaLP0").DefaultCellStyle = h1
            .Columns("LRealPISAliqSaida0").DefaultCellStyle = h1

            .Columns("NatRecCOFINS0").DefaultCellStyle = h1
            .Columns("CSTCOFINSSaida0").DefaultCellStyle = h1
            .Columns("CSTCofinsSaidaLP0").DefaultCellStyle = h1
            .Columns("LRealCOFINSAliqSaida0").DefaultCellStyle = h1
            .Columns("LeiPIS0").DefaultCellStyle = h1
            .Columns("LeiCOFINS0").DefaultCellStyle = h1

            ' The unsuffixed columns take h2, the chkVarejo colors.
            .Columns("CSTIpi").DefaultCellStyle = h2
            .Columns("LeiIPI").DefaultCellStyle = h2
            .Columns("CSTPIS").DefaultCellStyle = h2
            .Columns("CSTPisLP").DefaultCellStyle = h2
            .Columns("LRealPISAliq").DefaultCellStyle = h2
            .Columns("LPresPISAliq").DefaultCellStyle = h2
            .Columns("CSTCOFINS").DefaultCellStyle = h2
            .Columns("CSTCofinsLP").DefaultCellStyle = h2
            .Columns("LRealCOFINSAliq").DefaultCellStyle = h2
            .Columns("LPresCOFINSAliq").DefaultCellStyle = h2
            .Columns("NatRecPIS").DefaultCellStyle = h2
            .Columns("CSTPisSaida").DefaultCellStyle = h2
            .Columns("CSTPisSaidaLP").DefaultCellStyle = h2
            .Columns("LRealPISAliqSaida").DefaultCellStyle = h2
            .Columns("NatRecCOFINS").DefaultCellStyle = h2
            .Columns("CSTCOFINSSaida").DefaultCellStyle = h2
            .Columns("CSTCofinsSaidaLP").DefaultCellStyle = h2
            .Columns("LRealCOFINSAliqSaida").DefaultCellStyle = h2
            .Columns("LeiPIS").DefaultCellStyle = h2
            .Columns("LeiCOFINS").DefaultCellStyle = h2

            ' The "2" columns take h3, the chkAtacado colors. After this line every one of the 73
            ' columns has its group's style, whether shown or hidden.
            .Columns("CSTIpi2").DefaultCellStyle = h3
            .Columns("LeiIPI2").DefaultCellStyle = h3
            .Columns("CSTPIS2").DefaultCellStyle = h3
            .Columns("CSTPisLP2").DefaultCellStyle = h3
            .Columns("LRealPISAliq2").DefaultCellStyle = h3
            .Columns("LPresPISAliq2").DefaultCellStyle = h3
            .Columns("CSTCOFINS2").DefaultCellStyle = h3
            .Columns("CSTCofinsLP2").DefaultCellStyle = h3
            .Columns("LRealCOFINSAliq2").DefaultCellStyle = h3
            .Columns("LPresCOFINSAliq2").DefaultCellStyle = h3
            .Columns("NatRecPIS2").DefaultCellStyle = h3
            .Columns("CSTPisSaida2").DefaultCellStyle = h3
            .Columns("CSTPisSaidaLP2").DefaultCellStyle = h3
            .Columns("LRealPISAliqSaida2").DefaultCellStyle = h3
            .Columns("NatRecCOFINS2").DefaultCellStyle = h3
            .Columns("CSTCOFINSSaida2").DefaultCellStyle = h3
            .Columns("CSTCofinsSaidaLP2").DefaultCellStyle = h3
            .Columns("LRealCOFINSAliqSaida2").DefaultCellStyle = h3
            .Columns("LeiPIS2").DefaultCellStyle = h3
            .Columns("LeiCOFINS2").DefaultCellStyle = h3
        End With

    End Sub

End Class
