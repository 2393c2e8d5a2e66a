''' <summary>
''' The chart of accounts as a tree: category (Akun_Category), group (Akun_Group), header
''' (Akun_Header) and account (Akun_Daftar). Each level is added and edited with its own form
''' (Account_Category, Account_Group, Account_Header, Account_Daftar), which refreshes this tree.
''' </summary>
Public Class Account

    ' Node names are the level letter and the level's id (C1, G11, H110101, A1101011001), so a
    ' node can be found again after the tree is rebuilt.
    Public Sub TREE_Category()
        Dim dtC As New DataTable, dtG As New DataTable, dtH As New DataTable, dtA As New DataTable
        Try
            DTCreate("SELECT ID, CategoryName FROM Akun_Category ORDER BY ID", dtC)
            DTCreate("SELECT GID, CID, GroupName FROM Akun_Group ORDER BY GID", dtG)
            DTCreate("SELECT HID, GID, Header_Name FROM Akun_Header ORDER BY HID", dtH)
            DTCreate("SELECT KodeAkun, HID, NamaAkun FROM Akun_Daftar ORDER BY KodeAkun", dtA)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        TV.BeginUpdate()
        TV.Nodes.Clear()
        ADD_Nodes(TV.Nodes, "", dtC, "C")
        ADD_Nodes(TV.Nodes, "C", dtG, "G")
        ADD_Nodes(TV.Nodes, "G", dtH, "H")
        ADD_Nodes(TV.Nodes, "H", dtA, "A")
        TV.EndUpdate()
    End Sub

    ' Column 0 is the id, column 1 the parent's id (none for categories), the last the name.
    Sub ADD_Nodes(ByVal Root As TreeNodeCollection, ByVal ParentLevel As String, ByVal dt As DataTable, ByVal Level As String)
        For Each r As DataRow In dt.Rows
            Dim Nodes As TreeNodeCollection = Root
            If ParentLevel <> "" Then
                Dim Found As TreeNode() = Root.Find(ParentLevel & r(1).ToString, True)
                If Found.Length = 0 Then Continue For
                Nodes = Found(0).Nodes
            End If
            Nodes.Add(Level & r(0).ToString, r(0).ToString & "  " & r(dt.Columns.Count - 1).ToString)
        Next
    End Sub

    ' Rebuilds the tree and goes back to the node that was selected.
    Public Sub EXPAND_Selection()
        Dim Selected As String = ""
        If TV.SelectedNode IsNot Nothing Then Selected = TV.SelectedNode.Name
        TREE_Category()
        If Selected = "" Then Exit Sub
        Dim Found As TreeNode() = TV.Nodes.Find(Selected, True)
        If Found.Length = 0 Then Exit Sub
        TV.SelectedNode = Found(0)
        Found(0).Expand()
        Found(0).EnsureVisible()
    End Sub

    ' The id of the node's own or an ancestor's level, e.g. ID_Of(account node, "G") is its group.
    Function ID_Of(ByVal Node As TreeNode, ByVal Level As String) As String
        Do While Node IsNot Nothing
            If Node.Name.StartsWith(Level) Then Return Node.Name.Substring(1)
            Node = Node.Parent
        Loop
        Return "0"
    End Function

    Sub Show_Form(ByVal F As Form)
        If Mode <> "Basic" Then F.MdiParent = MDI_Parent
        F.Show()
        F.Focus()
    End Sub

    Private Sub Account_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = My.Settings.FormColour
        TREE_Category()
    End Sub

    Private Sub btnKategori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKategori.Click
        Account_Category.Status = "Add New"
        Show_Form(Account_Category)
    End Sub

    ' Adds a level under the selected node; on an account, another account under its header.
    Private Sub btnTambah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTambah.Click
        Dim N As TreeNode = TV.SelectedNode
        If N Is Nothing Then btnKategori.PerformClick() : Exit Sub
        Select Case N.Name.Substring(0, 1)
            Case "C"
                With Account_Group
                    .Status = "Add New"
                    .ID = ID_Of(N, "C")
                End With
                Show_Form(Account_Group)
            Case "G"
                With Account_Header
                    .Status = "Add New"
                    .ID = ID_Of(N, "C")
                    .GID = ID_Of(N, "G")
                End With
                Show_Form(Account_Header)
            Case "H", "A"
                With Account_Daftar
                    .Status = "Add New"
                    .ID = ID_Of(N, "C")
                    .GID = ID_Of(N, "G")
                    .HID = ID_Of(N, "H")
                End With
                Show_Form(Account_Daftar)
        End Select
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim N As TreeNode = TV.SelectedNode
        If N Is Nothing Then Exit Sub
        Select Case N.Name.Substring(0, 1)
            Case "C"
                With Account_Category
                    .Status = "Edit"
                    .ID = ID_Of(N, "C")
                End With
                Show_Form(Account_Category)
            Case "G"
                With Account_Group
                    .Status = "Edit"
                    .ID = ID_Of(N, "C")
                    .GID = ID_Of(N, "G")
                End With
                Show_Form(Account_Group)
            Case "H"
                With Account_Header
                    .Status = "Edit"
                    .ID = ID_Of(N, "C")
                    .GID = ID_Of(N, "G")
                    .HID = ID_Of(N, "H")
                End With
                Show_Form(Account_Header)
            Case "A"
                With Account_Daftar
                    .Status = "Edit"
                    .ID = ID_Of(N, "C")
                    .GID = ID_Of(N, "G")
                    .HID = ID_Of(N, "H")
                    .KodeAkun = ID_Of(N, "A")
                End With
                Show_Form(Account_Daftar)
        End Select
    End Sub

    Private Sub TV_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TV.NodeMouseDoubleClick
        TV.SelectedNode = e.Node
        btnEdit.PerformClick()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
