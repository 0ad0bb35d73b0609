' Restores where the invoice form's movable panels sit, using per-user, per-voucher-type rows in
' vouchertype_sizelocation, each keyed by an object_id. Locate_Objects runs one query per object
' and reads the first row's left and top, replacing negative values with 20. For some objects it
' also reads width and height, and it uses fixed defaults when no row exists. Move and resize
' buttons are then placed relative to their panel's corners. Entry-tab objects are placed only
' when EntryTab_Visible is 1 and the touch label and splitter only when TouchScreen_Visible is 1,
' while objects 6 to 12 are placed on every call.
Imports DORNEMEX.Common
Imports System.Data.SqlClient

Partial Public Class Frm_SaleTaxInvoice4
    Inherits Form

    ''' <summary>
    ''' Each block below repeats one pattern: query by object_id, Me.Tag as voucher type and the
    ''' current user. Then either apply the saved geometry or apply defaults.
    ''' </summary>
    Private Sub Locate_Objects()
        ' Declared As Object, so Tables, Rows and Item are resolved late at run time. The saved
        ' column values are converted implicitly when assigned to control properties.
        Dim DS As Object

        ' Objects 1, 2, 4 and 5 and their handles are positioned only when the entry tab is shown.
        ' Otherwise they keep their current geometry.
        If EntryTab_Visible = 1 Then

            ' The user id comes from a subquery matching the user name typed in the login form's
            ' Txt_Id box, with single quotes doubled inside the literal. Me.Tag is concatenated
            ' unquoted as the voucher type id.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=1 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            ' Only row 0 is read. Any further rows for the same object, voucher type and user have
            ' no effect.
            If DS.Tables(0).Rows.Count > 0 Then
                ' A negative saved coordinate is replaced by 20, so a panel stored past the left
                ' or top edge reappears inside the form. For example, a saved left of -35 becomes
                ' 20, while a saved 0 is kept as 0.
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Flp_Master.Left = 20
                Else
                    Flp_Master.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Flp_Master.Top = 20
                Else
                    Flp_Master.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                ' Width and height are applied as stored, with no lower bound like the one applied
                ' to left and top.
                Flp_Master.Width = DS.Tables(0).Rows(0).Item("width")
                Flp_Master.Height = DS.Tables(0).Rows(0).Item("Height")
            Else
                ' With no saved row, the master panel gets a 200 by 200 box at (20, 20).
                Flp_Master.Left = 20
                Flp_Master.Top = 20
                Flp_Master.Width = 200
                Flp_Master.Height = 200
            End If
            ' Top-left anchoring keeps the panel at its absolute coordinates when the form
            ' resizes, so the restored position is not shifted.
            Flp_Master.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            ' The move handle sits 15 pixels up and left of the panel's corner. For a panel at
            ' (100, 60), the handle lands at (85, 45).
            Cmd_MoveFlpMaster.Left = Flp_Master.Left - 15
            Cmd_MoveFlpMaster.Top = Flp_Master.Top - 15
            Cmd_MoveFlpMaster.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)
            Cmd_MoveFlpMaster.BringToFront()
            ' The resize handle sits exactly on the panel's bottom-right corner. For left 100 and
            ' width 300, its Left is 400.
            Cmd_ResizeFlpMaster.Left = Flp_Master.Left + Flp_Master.Width - 0
            Cmd_ResizeFlpMaster.Top = Flp_Master.Top + Flp_Master.Height - 0
            ' The handle is anchored bottom-right while its panel is anchored top-left, so after a
            ' form resize the handle follows the form edges rather than the panel.
            Cmd_ResizeFlpMaster.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeFlpMaster.BringToFront()

            ' ULabelX1 takes the master panel's size, location and parent and is brought to front
            ' with empty text, so it covers Flp_Master exactly.
            ULabelX1.Size = Flp_Master.Size
            ULabelX1.Location = Flp_Master.Location
            ULabelX1.Parent = Flp_Master.Parent
            ULabelX1.Text = ""
            ULabelX1.BringToFront()

            ' Object 2 is Panel1. Its handles are placed below with the same offsets as the master
            ' panel's.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=2 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel1.Left = 20
                Else
                    Panel1.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel1.Top = 20
                Else
                    Panel1.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                Panel1.Width = DS.Tables(0).Rows(0).Item("width")
                Panel1.Height = DS.Tables(0).Rows(0).Item("Height")


            Else
                ' The default top of 220 places Panel1 directly under the default master box,
                ' which ends at 20 + 200.
                Panel1.Left = 20
                Panel1.Width = 200
                Panel1.Top = 220
                Panel1.Height = 200
            End If
            Panel1.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_MovePanelDetail.Left = Panel1.Left - 15
            Cmd_MovePanelDetail.Top = Panel1.Top - 15
            ' Unlike the master handle, BringToFront is called here before the anchor is set.
            ' Changing the anchor does not change z-order.
            Cmd_MovePanelDetail.BringToFront()
            Cmd_MovePanelDetail.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_ResizeDetailPanel.Left = Panel1.Left + Panel1.Width - 0
            Cmd_ResizeDetailPanel.Top = Panel1.Top + Panel1.Height - 0
            Cmd_ResizeDetailPanel.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeDetailPanel.BringToFront()

            ' The settlement panel and both its handles are moved onto Tab_Entry before
            ' positioning, so all their coordinates are relative to that tab.
            Panel_Settlement.Parent = Tab_Entry
            Panel_Settlement.BringToFront()
            Cmd_MoveSettlement.Parent = Tab_Entry
            Cmd_ResizeSettlement.Parent = Tab_Entry

            ' Object 4 is the settlement panel.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_Settlement.Left = 20
                Else
                    Panel_Settlement.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_Settlement.Top = 20
                Else
                    Panel_Settlement.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                Panel_Settlement.Width = DS.Tables(0).Rows(0).Item("width")
                Panel_Settlement.Height = DS.Tables(0).Rows(0).Item("Height")
            Else
                ' These defaults match Panel1's, so without saved rows the settlement panel and
                ' Panel1 occupy the same box at (20, 220).
                Panel_Settlement.Left = 20
                Panel_Settlement.Width = 200
                Panel_Settlement.Top = 220
                Panel_Settlement.Height = 200
            End If
            Panel_Settlement.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_MoveSettlement.Left = Panel_Settlement.Left - 15
            Cmd_MoveSettlement.Top = Panel_Settlement.Top - 15
            Cmd_MoveSettlement.BringToFront()
            Cmd_MoveSettlement.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_ResizeSettlement.Left = Panel_Settlement.Left + Panel_Settlement.Width - 0
            Cmd_ResizeSettlement.Top = Panel_Settlement.Top + Panel_Settlement.Height - 0
            Cmd_ResizeSettlement.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeSettlement.BringToFront()

            ' Object 5 is the totals panel. Its default box is also at (20, 220), overlapping the
            ' two above when nothing is saved.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=5 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Flp_Totals.Left = 20
                Else
                    Flp_Totals.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Flp_Totals.Top = 20
                Else
                    Flp_Totals.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                Flp_Totals.Width = DS.Tables(0).Rows(0).Item("width")
                Flp_Totals.Height = DS.Tables(0).Rows(0).Item("Height")
            Else
                Flp_Totals.Left = 20
                Flp_Totals.Width = 200
                Flp_Totals.Top = 220
                Flp_Totals.Height = 200
            End If
            Flp_Totals.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_MoveTotals.Left = Flp_Totals.Left - 15
            Cmd_MoveTotals.Top = Flp_Totals.Top - 15
            Cmd_MoveTotals.BringToFront()
            Cmd_MoveTotals.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_ResizeTotals.Left = Flp_Totals.Left + Flp_Totals.Width - 0
            Cmd_ResizeTotals.Top = Flp_Totals.Top + Flp_Totals.Height - 0
            Cmd_ResizeTotals.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeTotals.BringToFront()

        End If

        ' Touch layout: the overlay label is sized from the party-name layout and placed at the
        ' display-id layout's corner.
        If TouchScreen_Visible = 1 Then
            ' The label is as wide as Tlp_PartyName_Touch and three times its height. For example,
            ' a 400 by 30 layout gives a 400 by 90 label.
            ULabelX1_Touch.Size = New Size(Tlp_PartyName_Touch.Width, Tlp_PartyName_Touch.Height * 3)
            ULabelX1_Touch.Location = New Point(Tlp_DisplayId_Touch.Left, Tlp_DisplayId_Touch.Top)

            ULabelX1_Touch.Parent = Tlp_DisplayId_Touch.Parent
            ULabelX1_Touch.Text = ""
            ULabelX1_Touch.BringToFront()

            ' Object 3 filters by CurrentUser_Id directly rather than by the user-name subquery
            ' used for every other object. Only its width column is read, as the splitter
            ' position.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=3 and Vouchertype_Id=" & Me.Tag & " and User_Id=" & CurrentUser_Id, "vouchertype_sizelocation")
            ' With no saved row, SplitterDistance is left unchanged.
            If DS.Tables(0).Rows.Count > 0 Then
                SplitContainer1.SplitterDistance = DS.Tables(0).Rows(0).Item("width")
            End If

        End If


        ' The blocks from here on run whatever the two visibility flags are. They use DS1 but
        ' follow the same pattern as above.
        Dim DS1 As Object

        ' For object 6, only left and top are restored. The comparison panel keeps its existing
        ' size.
        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=6 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_ItemComparison.Left = 20
                Else
                    Panel_ItemComparison.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_ItemComparison.Top = 20
                Else
                    Panel_ItemComparison.Top = DS1.Tables(0).Rows(0).Item("top")
                End If

            Else
                ' Defaults only set the position to (20, 20), without touching size.
                Panel_ItemComparison.Left = 20
                Panel_ItemComparison.Top = 20

            End If
            ' Each floating panel is brought to front after positioning, so the panel placed last
            ' ends up on top.
            Panel_ItemComparison.BringToFront()

        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=7 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_Pics.Left = 20
                Else
                    Panel_Pics.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_Pics.Top = 20
                Else
                    Panel_Pics.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_Pics.Left = 20
                Panel_Pics.Top = 20


            End If
            Panel_Pics.BringToFront()

        ' Object 8 is the asset tags panel, handled like objects 6 and 7.
        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=8 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_AssetTags.Left = 20
                Else
                    Panel_AssetTags.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_AssetTags.Top = 20
                Else
                    Panel_AssetTags.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_AssetTags.Left = 20
                Panel_AssetTags.Top = 20


            End If
            Panel_AssetTags.BringToFront()

        ' Object 9 is the linked transactions panel, with position only.
        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=9 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_LinkedTrans.Left = 20
                Else
                    Panel_LinkedTrans.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_LinkedTrans.Top = 20
                Else
                    Panel_LinkedTrans.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_LinkedTrans.Left = 20
                Panel_LinkedTrans.Top = 20


            End If
            Panel_LinkedTrans.BringToFront()

        ' Object 10 is the party aging panel, with position only.
        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=10 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_PartyAging.Left = 20
                Else
                    Panel_PartyAging.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_PartyAging.Top = 20
                Else
                    Panel_PartyAging.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_PartyAging.Left = 20
                Panel_PartyAging.Top = 20


            End If
            Panel_PartyAging.BringToFront()

            ' Object 11 restores size as well as position, defaulting to 200 by 200 at (20, 20).
            DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=11 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_QT2100.Left = 20
                Else
                    Panel_QT2100.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_QT2100.Top = 20
                Else
                    Panel_QT2100.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
                Panel_QT2100.Width = DS1.Tables(0).Rows(0).Item("width")
                Panel_QT2100.Height = DS1.Tables(0).Rows(0).Item("Height")
            Else
                Panel_QT2100.Left = 20
                Panel_QT2100.Top = 20
                Panel_QT2100.Width = 200
                Panel_QT2100.Height = 200
            End If



            ' This panel gets only a resize handle on its bottom-right corner, with no move handle
            ' and no anchor assignment here.
            Cmd_Qt2100Resize.Left = Panel_QT2100.Left + Panel_QT2100.Width - 0
            Cmd_Qt2100Resize.Top = Panel_QT2100.Top + Panel_QT2100.Height - 0
            Cmd_Qt2100Resize.BringToFront()

            ' The serial grid and job panel are placed 5 pixels to the right of Panel1 in Panel1's
            ' parent. Their top is offset by Grd_SaleTax.Top, and they take Grd_SaleTax's height.
            ' When EntryTab_Visible is not 1, they use whatever geometry Panel1 already had.
            Grd_Serial.Parent = Panel1.Parent
            Grd_Serial.Left = Panel1.Left + Panel1.Width + 5
            Grd_Serial.Top = Panel1.Top + Grd_SaleTax.Top
            Grd_Serial.Height = Grd_SaleTax.Height
            Panel_Job.Parent = Panel1.Parent
            Panel_Job.Left = Panel1.Left + Panel1.Width + 5
            Panel_Job.Top = Panel1.Top + Grd_SaleTax.Top
            Panel_Job.Height = Grd_SaleTax.Height
            ' The job panel fills the rest of the parent's width less 50 pixels. For a 1200-wide
            ' parent and a 400-wide Panel1, the job panel is 750 wide, leaving Panel1.Left plus 55
            ' pixels unaccounted for on the right.
            Panel_Job.Width = Panel1.Parent.Width - Panel1.Width - 50

            ' Object 12 is the last-three-transactions panel, with position only. Its defaults are
            ' also (20, 20).
            DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=12 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_Last3Trans.Left = 20
                Else
                    Panel_Last3Trans.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_Last3Trans.Top = 20
                Else
                    Panel_Last3Trans.Top = DS1.Tables(0).Rows(0).Item("top")
                End If

            Else
                Panel_Last3Trans.Left = 20
                Panel_Last3Trans.Top = 20


            End If
            Panel_Last3Trans.BringToFront()

    End Sub
End Class
