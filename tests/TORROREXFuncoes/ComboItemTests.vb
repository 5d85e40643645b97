<Collection("Telas sob Xvfb")>
Public Class ComboItemTests

    <Fact>
    Public Sub Bind_MostraOTextoEGuardaOValorDeCadaPar()
        Dim Lista As New TORROREXFuncoes.ComboItem
        Lista.add("", "")
        Lista.add("00-Tributada Integralmente", "00")
        Lista.add("90-Outras", "90")

        Dim Combo As New System.Windows.Forms.ComboBox
        Combo.BindingContext = New System.Windows.Forms.BindingContext
        Lista.Bind(Combo)
        Combo.SelectedIndex = 2

        Assert.Equal(3, Combo.Items.Count)
        Assert.Equal("90-Outras", Combo.Text)
        Assert.Equal("90", Combo.SelectedValue)
        Dim Item As TORROREXFuncoes.ComboItem.ItemTextValue = DirectCast(Combo.Items(1), TORROREXFuncoes.ComboItem.ItemTextValue)
        Assert.Equal("00", Item.getValue)
        Assert.Equal("00-Tributada Integralmente", Item.getText)
    End Sub

    <Fact>
    Public Sub BindComboBoxCell_DaAColunaOsParesPelosNomesGetTextEGetValue()
        Dim Lista As New TORROREXFuncoes.ComboItem
        Lista.add("Produto", "P")
        Lista.add("Serviço", "S")
        Dim Coluna As New System.Windows.Forms.DataGridViewComboBoxColumn
        Lista.BindComboBoxCell(Coluna)

        Assert.Equal("getText", Coluna.DisplayMember)
        Assert.Equal("getValue", Coluna.ValueMember)
        Dim Itens As IList = DirectCast(Coluna.DataSource, IList)
        Assert.Equal(2, Itens.Count)
        Assert.Equal("S", DirectCast(Itens(1), TORROREXFuncoes.ComboItem.ItemTextValue).getValue)
    End Sub

End Class
