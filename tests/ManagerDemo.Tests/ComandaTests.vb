Imports System.Data.SqlClient
Imports Manager.Demo

''' <summary>The yard of the main window, the comanda (frmComandaItem) and its side screens.</summary>
Public Class ComandaTests

    ''' <summary>A patio with two boxes; items: 1 Refri (stock), 2 Lanche (compound: 2 × 3 Pao), 3 Pao (stock), 4 Lavagem (no stock).</summary>
    Private Shared Sub Patio()
        Banco.Novo()
        For Each s In {"INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio A', 1)",
                         "INSERT INTO Box (NomBox, StaBox) VALUES ('Box 1', 1)", "INSERT INTO Box (NomBox, StaBox) VALUES ('Box 2', 1)",
                         "INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 1, 1)", "INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 2, 1)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Refri', 1, 5, 1)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Lanche', 5, 10, 0)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Pao', 1, 1, 1)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Lavagem', 1, 20, 0)",
                         "INSERT INTO ItemComposto (CodItemDerivado, CodItem, QtdPreparo) VALUES (2, 3, 2)",
                         "INSERT INTO TipoPagamento (NomTipoPagamento, StaTipoPagamento) VALUES ('Dinheiro', 1)",
                         "INSERT INTO Usuario (NomUsuario, StaUsuario) VALUES ('Ana', 1)"}
            Banco.Executar(s)
        Next
    End Sub

    ''' <summary>Clicks a box of the yard; Passos run on the comanda it shows.</summary>
    Private Shared Sub AbrirBox(ByVal CodBox As Integer, ByVal Passos As Action(Of frmComandaItem))
        Telas.Inicial.Show()
        Telas.Inicial.Atualizar()
        AoAbrir(Of frmComandaItem)(Passos)
        CType(Telas.Inicial.Controls.Find("btnBox1_" & CodBox, True)(0), Button).PerformClick()
    End Sub

    Private Shared Sub Adicionar(ByVal f As frmComandaItem, ByVal CodItem As Integer, ByVal Qtd As Integer)
        f.lstItens.SelectedValue = CodItem
        f.txtQtd.Value = Qtd
        f.btnAdicionar.PerformClick()
    End Sub

    <Fact>
    Public Sub BoxLivreAbreComandaQueOcupaOBox()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AbrirBox(1, Sub(f)
                                          Assert.Equal("Box 1", f.lblBox.Text)
                                          Assert.Equal("Patio A", f.lblPatio.Text)
                                          f.txtNome.Text = "Joao"
                                          Adicionar(f, 4, 2)
                                          Assert.Equal("40,00", f.lblTotal.Text)
                                          f.btnFechar.PerformClick()
                                      End Sub)
                          Dim c = Banco.Consultar("SELECT * FROM Comanda").Rows(0)
                          Assert.Equal("Joao", c("NomCliente"))
                          Assert.Equal(1, CInt(c("StaComanda")))
                          Assert.Equal(40D, CDec(c("ValTotal")))
                          Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM Movimento WHERE StaMovimento = 1")))
                          Dim b = Telas.Inicial.Controls.Find("btnBox1_1", True)(0)
                          Assert.Contains("Joao", b.Text)
                          Assert.Equal("1", Telas.Inicial.lblQtdPatio.Text)
                          Assert.Equal("1", Telas.Inicial.lblBoxDisponivel.Text)
                      End Sub)
    End Sub
End Class
