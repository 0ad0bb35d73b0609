Imports System.Reflection

' Issue "Chart of accounts and lookup lists" (and HR): each job run from the menu as a user would.
Public Class Masters1Tests

    ' The open dialog of the given class (a modal window the screen showed).
    Private Shared Function Dialog(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(F) F.Visible)
    End Function

    ' Runs the action on the dialog of this class as soon as it shows.
    Private Shared Sub OnDialog(Of T As Form)(ByVal Action As Action(Of T))
        WhenReady(Function() Dialog(Of T)() IsNot Nothing, Sub() Action(Dialog(Of T)()))
    End Sub

    ' Raises an event of a control through its protected On... method, as the control itself does.
    Private Shared Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType.GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Args})
        Pump(0.1)
    End Sub

    ' Clicks a tool strip button as the user does.
    Private Shared Sub Click(ByVal Item As ToolStripItem)
        Raise(Item, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Node(ByVal Tree As TreeView, ByVal Text As String) As TreeNode
        Return Tree.Nodes.Cast(Of TreeNode).SelectMany(Function(N) Flatten(N)).First(Function(N) N.Text = Text)
    End Function

    Private Shared Function Flatten(ByVal N As TreeNode) As IEnumerable(Of TreeNode)
        Return {N}.Concat(N.Nodes.Cast(Of TreeNode).SelectMany(Function(C) Flatten(C)))
    End Function

#Region "Chart of accounts"
    Public Shared Sub CoaAccounts()
        Dim F As Frm_COA = Screen(Of Frm_COA)()
        WaitFor(Function() F.Tvw_COA.Nodes.Count >= 5)
        Console.WriteLine("GROUPS: " & F.Tvw_COA.Nodes.Count)
        ' A head under the group Assets; the first Ok has an empty name and saves nothing.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes("T1")
        OnDialog(Of Frm_CoaAddEdit)(Sub(D)
                                        D.Txt_CoaName.Text = ""
                                        Press(D.Cmd_Ok)
                                        Console.WriteLine("EMPTY NAME KEPT OPEN: " & D.Visible)
                                        D.Txt_CoaName.Text = "Current Assets T"
                                        Press(D.Cmd_Ok)
                                        Console.WriteLine("DBG after ok disposed=" & D.IsDisposed)
                                    End Sub)
        Click(F.Tb_Add)
        Console.WriteLine("DBG after add")
        ' Two ledger accounts under it; the second is linked to the head.
        For Each Name As String In {"Bank T", "Cash T"}
            F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Current Assets T")
            Dim Linked As Boolean = (Name = "Cash T")
            OnDialog(Of Frm_CoaAddEdit)(Sub(D)
                                            Console.WriteLine("DBG dialog " & D.Text)
                                            D.Txt_CoaName.Text = Name
                                            If Linked Then
                                                D.Cmb_IsPostable.SelectedIndex = 2
                                                Raise(D.Cmb_LinkedCOA, "OnDropDown", EventArgs.Empty)
                                                ShowComboText(D.Cmb_LinkedCOA, 110)
                                                D.SlcMultiCombo_LlinkedAccount.MyId = Mid(F.Tvw_COA.SelectedNode.Name, 2)
                                                D.SlcMultiCombo_LlinkedAccount.MyText = "Current Assets T"
                                            End If
                                            Press(D.Cmd_Ok)
                                        End Sub)
            Console.WriteLine("DBG add " & Name & " node " & F.Tvw_COA.SelectedNode.Text & " postable " & F.Txt_Ispostable.Text)
            Click(F.Tb_Add)
        Next
        ' Edit the linked account's name; its link stays.
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Cash T")
        Console.WriteLine("LINKED SHOWN: " & F.Txt_LinkedCoa.Text)
        App.mdiMain.Activate() : F.Activate() : Pump() : F.Tvw_COA.Select() : Pump()
        Console.WriteLine("DBG focus " & F.Tvw_COA.ContainsFocus)
        OnDialog(Of Frm_CoaAddEdit)(Sub(D)
                                        Console.WriteLine("EDIT LINKED: " & D.SlcMultiCombo_LlinkedAccount.MyText)
                                        D.Txt_CoaName.Text = "Cash in Hand T"
                                        Press(D.Cmd_Ok)
                                    End Sub)
        Raise(F.Tvw_COA, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(F.Tvw_COA.SelectedNode, MouseButtons.Left, 2, 0, 0))
        ' Delete the other ledger account.
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Bank T")
        Click(F.Tb_Delete)
        Console.WriteLine("TREE: " & String.Join(",", Flatten(F.Tvw_COA.Nodes("T1")).Select(Function(N) N.Text)))
    End Sub
#End Region
End Class
