''' <summary>
''' Checks Form9's list of passwords recorded by EncryptPass01: rows appear in call order with a
''' time, user and password, Button1 clears them, and unchecking CheckBox1 stops recording.
''' ListedRows opens a new Form9 in its own OnUi call, so every row it returns comes from what was
''' kept, not from a window already open.
''' </summary>
Public Class SavedPasswordsTests
    Inherits UiTest

    Private Function ListedRows() As List(Of String())
        Dim rows As New List(Of String())
        OnUi(Sub()
                 Forms.Form9.Show()
                 For Each item As ListViewItem In Forms.Form9.ListView1.Items
                     ' Copies every subitem's text, so each row is the time followed by the user
                     ' and the password.
                     rows.Add(item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray())
                 Next
             End Sub)
        Return rows
    End Function

    <Fact>
    Public Sub StoredPasswordsAreListedInOrderWithTheirThreeFields()
        OnUi(Sub()
                 Forms.Form3.EncryptPass01("alice", "first1")
                 Forms.Form3.EncryptPass01("alice", "second2")
             End Sub)
        Dim rows As List(Of String()) = ListedRows()
        Assert.Equal(2, rows.Count)
        Assert.Equal({"alice", "first1"}, rows(0).Skip(1))
        Assert.Equal({"alice", "second2"}, rows(1).Skip(1))
        Assert.True(Date.Now.Subtract(Date.Parse(rows(1)(0))).TotalMinutes < 5)
    End Sub

    <Fact>
    Public Sub Button1EmptiesTheList()
        OnUi(Sub()
                 Forms.Form3.EncryptPass01("alice", "first1")
                 Forms.Form9.Show()
                 Assert.Equal(1, Forms.Form9.ListView1.Items.Count)
                 Forms.Form9.Button1.PerformClick()
             End Sub)
        Assert.Empty(ListedRows())
    End Sub

    <Fact>
    Public Sub NothingIsRecordedWhileSavingIsOff()
        OnUi(Sub()
                 Forms.Form3.EncryptPass01("alice", "first1")
                 Forms.Form9.Show()
                 Assert.True(Forms.Form9.CheckBox1.Checked)
                 ' Unchecking CheckBox1 sets psck to 0, so the second EncryptPass01 call adds no
                 ' row.
                 Forms.Form9.CheckBox1.Checked = False
                 Forms.Form3.EncryptPass01("alice", "second2")
             End Sub)
        Assert.Equal(0, Settings.psck)
        Assert.Equal(1, ListedRows().Count)
    End Sub

    <Fact>
    Public Sub AFreshProfileOpensAnEmptyList()
        Assert.Empty(ListedRows())
    End Sub

End Class
