Imports FenleTra.Silverlight.Collections

' 002 Collections: the tree that TreeViewModel builds from flat rows, and Topic's children.
Public Class CollectionsTests

    <Fact>
    Public Sub TreeViewModel_nests_children_by_parent_in_line_order()
        ' "b" comes first in the list but has third argument 2 against 1 for "a", so the expected
        ' order a, b follows that argument; "a1" gives 3, the first argument of "a", as its second
        ' and so nests under "a", one level deeper.
        Dim rows As New List(Of TreeViewModel) From {
            New TreeViewModel(2, 1, 2, 0, False, "b", Nothing),
            New TreeViewModel(3, 1, 1, 0, False, "a", Nothing),
            New TreeViewModel(4, 3, 1, 0, True, "a1", Nothing)}
        Dim root As New TreeViewModel(1, 0, 1, 0, True, "root", Nothing, rows)
        Assert.Equal({"a", "b"}, root.Children.Select(Function(c) c._Text).ToArray())
        Assert.Equal(1, root.Children(0)._Level)
        Assert.Equal("a1", root.Children(0).Children.Single()._Text)
        Assert.Equal(2, root.Children(0).Children.Single()._Level)
    End Sub

    <Fact>
    Public Sub Topic_makes_a_child_per_entry_under_its_code()
        Dim topic As New Topic("T1", "Title", 3, New String() {"x", "y"})
        ' The topic's own Parent is its code, the same value that each child gets.
        Assert.Equal("T1", topic.Parent)
        Assert.Equal({"x", "y"}, topic.ChildTopics.Select(Function(c) c.Title).ToArray())
        Assert.All(topic.ChildTopics, Sub(c) Assert.Equal("T1", c.Parent))
    End Sub
End Class
