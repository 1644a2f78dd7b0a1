' Jobs 1 to 4: Form1 as the program shows it, over the sample in stubs/northwind.
<Collection("Northwind")>
Public Class FormTests
    Implements IClassFixture(Of NorthwindDatabase)

    ''' <summary>
    ''' Opened builds a Form1 and shows it, so the form's Load work runs before a test reads its
    ''' controls. Callers dispose the form with Using.
    ''' </summary>
    Private Shared Function Opened() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' GetItemText returns each item as the ListBox displays it, which honours the box's display
    ''' member rather than the item objects' own text.
    ''' </summary>
    Private Shared Function Items(ByVal list As Control) As String()
        Dim box = CType(list, ListBox)
        Return box.Items.Cast(Of Object).Select(Function(i) box.GetItemText(i)).ToArray()
    End Function

    <Fact>
    Public Sub LoadListsEveryOrderByCustomerID()
        Using form = Opened()
            ' The comparison is item by item and in order, so any other order, or an extra or
            ' missing row, fails.
            Assert.Equal({"VINET", "TOMSP", "HANAR"}, Items(form.Controls("lstPedidos")))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAnOrderShowsItsDetails()
        Using form = Opened()
            ' The details list is read straight after this assignment, so the form must fill it
            ' during the selection change.
            CType(form.Controls("lstPedidos"), ListBox).SelectedIndex = 1
            Dim details = CType(form.Controls("lstDetalhesPedidos"), ListBox).Items
            Assert.Equal("OrderID   : 10249", details(0))
            Assert.Equal("OrderDate : " & New Date(1996, 7, 5), details(1))
            ' The item is compared as a Date, not as text, so the item stored at index 2 must
            ' itself be a Date.
            Assert.Equal(New Date(1996, 8, 16), details(2))
            ' Skip(3) takes every remaining item, so any extra line after the address also fails.
            Assert.Equal({"Luisenstr. 48", "Münster", "Germany"}, details.Cast(Of Object).Skip(3).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ProductsButtonShowsTheCountAndNamesOfTheOrdersLines()
        Using form = Opened()
            CType(form.Controls("lstPedidos"), ListBox).SelectedIndex = 2
            CType(form.Controls("btnExibirProdutos"), Button).PerformClick()
            Assert.Equal("3", form.Controls("lblProdutos").Text)
            ' The names are sorted before comparison, so the order lstProdutos shows them in does
            ' not matter.
            Assert.Equal({"Jack's New England Clam Chowder", "Louisiana Fiery Hot Pepper Sauce", "Manjimup Dried Apples"},
                         Items(form.Controls("lstProdutos")).OrderBy(Function(n) n).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SairClosesTheWindow()
        ' There is no Using here, because closing a shown form disposes it, and IsDisposed proves
        ' that the menu item closed it.
        Dim form = Opened()
        CType(CType(form.Controls("MenuStrip1"), MenuStrip).Items("SairToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
