Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using db As New NorthwindEntities

            ''consulta que retorna todos os pedidos cadastrados no banco de dados
            Dim q = From p In db.Orders

            ''define o DisplayMember (campo mostrado na ListBox) e o ValueMember (Campo oculto - identificador "ID")
            ''segue fonte de dados para o controle (ToList)
            lstPedidos.DisplayMember = "CustomerID"
            ' ValueMember is set before DataSource so that the SelectedIndexChanged raised during
            ' binding already reads an OrderID; set afterwards, SelectedValue would be the Order
            ' itself and CInt would fail.
            lstPedidos.ValueMember = "OrderID"
            ' ToList runs the query while the context is open, so the bound list stays usable
            ' after the Using disposes it.
            lstPedidos.DataSource = q.ToList

        End Using

    End Sub

    Private Sub lstPedidos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPedidos.SelectedIndexChanged

        Using db As New NorthwindEntities
            ''recupera o valor selecionado no controle ListBox
            Dim idSelecionado As Integer = CInt(lstPedidos.SelectedValue)

            ''Consulta da massa de dados de um único pedido (filtrado pelo OrderID selecionado no control ListBox
            Dim q = (From p In db.Orders Where p.OrderID = idSelecionado).First

            ''preenchimetno do ListBox com os items referentes aos detalhes do pedido selecionado
            lstDetalhesPedidos.Items.Clear()
            lstDetalhesPedidos.Items.Add("OrderID   : " & q.OrderID)
            lstDetalhesPedidos.Items.Add("OrderDate : " & q.OrderDate)
            lstDetalhesPedidos.Items.Add(q.RequiredDate)
            lstDetalhesPedidos.Items.Add(q.ShipAddress)
            lstDetalhesPedidos.Items.Add(q.ShipCity)
            lstDetalhesPedidos.Items.Add(q.ShipCountry)

        End Using

    End Sub

    Private Sub btnExibirProdutos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibirProdutos.Click

        lstProdutos.Items.Clear()
        Dim idSelecionado As Integer = CInt(lstPedidos.SelectedValue)


        ''Instanciar db FORA do USING para deixá-lo ABERTO o tempo suficiente para fazer as consultas
        Dim db As New NorthwindEntities
        ' Any failure in the queries, including First finding no matching order, is shown in a
        ' message box, and the Finally still disposes the context.
        Try
            ''carrega em memória UM PEDIDO
            Dim q = (From p In db.Orders Where p.OrderID = idSelecionado).First
            ' The count below runs over this loaded collection in memory, one entry per detail
            ' line.
            q.Order_Details.Load() ''carrega a coleção de OrderDetails para o pedido selecionado (nesta consulta, o db não pode estar fechado!)

            ''Consultar quantidade de produtos
            Dim qtProdutos = From prd In q.Order_Details Select prd.Products


            ''Exibir a quantidade de produtos 
            lblProdutos.Text = qtProdutos.Count

            ''Exibir os produtos relacionados
            ''Faz a consultas dos pedidos e identifica o pedido filtrado a com seus respectivos detalhes(Include) 
            ''Retorna SOMENTE os detalhes DESTE pedido específico (através de Where + first) 
            Dim q2 = (From p2 In db.Orders.Include("Order_Details") Select p2 Where p2.OrderID = idSelecionado)

            ''carrega os detalhes do pedido, para cada detalhe, carrega o  produto vinculado para ter acesso ao name
            For Each pedido In q2
                For Each pedidoDetalhes In pedido.Order_Details
                    ' Include brought only the detail lines, so each product is loaded here with
                    ' its own query; an order with 3 lines makes 3 extra round trips, all needing
                    ' the context still open.
                    pedidoDetalhes.ProductsReference.Load()
                    lstProdutos.Items.Add(pedidoDetalhes.Products.ProductName)
                Next
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ''Fecha a conexão após usá-la para evitar erro de carregamento de coleção fechado (q.Order_Details.Load())
            db.Dispose()
        End Try
    End Sub

    Private Sub SairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click
        Application.Exit()
    End Sub
End Class
