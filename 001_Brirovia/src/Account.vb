' The accounting tests drive these forms through their Friend controls and default instances.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Brirovia.Accounting.Tests")>

''' <summary>
''' The chart of accounts as a tree: category (Akun_Category) › group (Akun_Group) › header (Akun_Header) ›
''' account (Akun_Daftar). Node names are the level letter and its code (C1, G11, H111101, A1111011001); each Tag
''' holds {CID, GID, HID}. Tambah opens the dialog of the level below the selected node (an account adds a sibling),
''' Ubah or a double click the dialog of the node itself; the dialogs call TREE_Category or EXPAND_Selection back.
''' </summary>
Public Class Account
    Private Function Node(ByVal Key As String) As TreeNode
        Dim found = TV.Nodes.Find(Key, True)
        Return If(found.Length = 0, Nothing, found(0))
    End Function

    Private Sub AddNode(ByVal Parent As String, ByVal Key As String, ByVal Text As String, ByVal Tag As Integer())
        Dim list = If(Parent = "", TV.Nodes, Node(Parent)?.Nodes)
        If list IsNot Nothing Then list.Add(Key, Text).Tag = Tag
    End Sub

    Sub TREE_Category()
        TV.BeginUpdate()
        TV.Nodes.Clear()
        For Each r As DataRow In ParamTable("SELECT ID, CategoryName FROM Akun_Category ORDER BY ID").Rows
            AddNode("", "C" & r("ID").ToString, r("ID").ToString & "  " & r("CategoryName").ToString, {CInt(r("ID")), 0, 0})
        Next
        For Each r As DataRow In ParamTable("SELECT CID, GID, GroupName FROM Akun_Group ORDER BY GID").Rows
            AddNode("C" & r("CID").ToString, "G" & r("GID").ToString, r("GID").ToString & "  " & r("GroupName").ToString, {CInt(r("CID")), CInt(r("GID")), 0})
        Next
        For Each r As DataRow In ParamTable("SELECT CID, GID, HID, Header_Name FROM Akun_Header ORDER BY HID").Rows
            AddNode("G" & r("GID").ToString, "H" & r("HID").ToString, r("HID").ToString & "  " & r("Header_Name").ToString, {CInt(r("CID")), CInt(r("GID")), CInt(r("HID"))})
        Next
        For Each r As DataRow In ParamTable("SELECT CID, GID, HID, KodeAkun, NamaAkun FROM Akun_Daftar ORDER BY KodeAkun").Rows
            AddNode("H" & r("HID").ToString, "A" & r("KodeAkun").ToString, r("KodeAkun").ToString & "  " & r("NamaAkun").ToString, {CInt(r("CID")), CInt(r("GID")), CInt(r("HID"))})
        Next
        TV.EndUpdate()
    End Sub

    ''' <summary>Reloads the tree and opens it again at the node that was selected (or its parent, once deleted).</summary>
    Sub EXPAND_Selection()
        Dim Key As String = If(TV.SelectedNode Is Nothing, "", TV.SelectedNode.Name)
        Dim ParentKey As String = If(TV.SelectedNode?.Parent Is Nothing, "", TV.SelectedNode.Parent.Name)
        TREE_Category()
        Dim n = If(Node(Key), Node(ParentKey))
        If n IsNot Nothing Then n.Expand() : TV.SelectedNode = n
    End Sub

    Private Sub Open(ByVal f As Form)
        f.Show()
        f.Focus()
    End Sub

    ''' <summary>Closes a dialog left open from before, so the next one is made afresh and its Load runs again.</summary>
    Private Sub CloseDialogs()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is Account_Category OrElse TypeOf x Is Account_Group OrElse TypeOf x Is Account_Header OrElse TypeOf x Is Account_Daftar).ToList()
            f.Close()
        Next
    End Sub

    Private Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click
        CloseDialogs()
        Account_Category.Status = "Add New"
        Open(Account_Category)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim n = TV.SelectedNode
        If n Is Nothing Then btnAddCategory.PerformClick() : Exit Sub
        Dim t() As Integer = n.Tag
        CloseDialogs()
        Select Case n.Name(0)
            Case "C"c
                With Account_Group : .Status = "Add New" : .ID = t(0) : End With
                Open(Account_Group)
            Case "G"c
                With Account_Header : .Status = "Add New" : .ID = t(0) : .GID = t(1) : End With
                Open(Account_Header)
            Case Else
                With Account_Daftar : .Status = "Add New" : .ID = t(0) : .GID = t(1) : .HID = t(2) : End With
                Open(Account_Daftar)
        End Select
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim n = TV.SelectedNode
        If n Is Nothing Then Exit Sub
        Dim t() As Integer = n.Tag
        CloseDialogs()
        Select Case n.Name(0)
            Case "C"c
                With Account_Category : .Status = "Edit" : .ID = t(0) : End With
                Open(Account_Category)
            Case "G"c
                With Account_Group : .Status = "Edit" : .ID = t(0) : .GID = t(1) : End With
                Open(Account_Group)
            Case "H"c
                With Account_Header : .Status = "Edit" : .ID = t(0) : .GID = t(1) : .HID = t(2) : End With
                Open(Account_Header)
            Case Else
                With Account_Daftar : .Status = "Edit" : .ID = t(0) : .GID = t(1) : .HID = t(2) : .KodeAkun = n.Name.Substring(1) : End With
                Open(Account_Daftar)
        End Select
    End Sub

    Private Sub TV_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TV.NodeMouseDoubleClick
        TV.SelectedNode = e.Node
        btnEdit.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        EXPAND_Selection()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Account_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        TREE_Category()
    End Sub
End Class
