' Builds the column layout of the sale tax invoice line-item DataGridView from form-level flags
' and captions, with no data loaded. SetupDetailGrid clears the grid and adds a fixed leading
' block of id, link, job, order, contract, group, tag and location columns. It then reads the
' first four characters of DetailColumn_Sorting and, for each letter I, Q, R or A, calls the
' matching builder, so the letter order sets where those column groups sit. Trailing columns
' follow, rows are emptied and sorting is switched off. SetupDetailGrid_I can also rebuild and
' show the separate Grd_Serial grid when compact serial mode is on.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Management
Imports Newtonsoft.Json

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds Grd's columns from scratch. Linked_Grid, party2trans_visible, Size_Visible,
    ''' color_visible, Serialized_Inventory_Compact and DetailColumn_Sorting each change how many
    ''' columns come before a given column, so code that reaches cells by index has to match the
    ''' same settings.
    ''' </summary>
    Public Sub SetupDetailGrid(ByVal Grd As DataGridView, ByVal Linked_Grid As Boolean)

        With Grd
            ' Removing all existing columns lets this method run again on the same grid without
            ' appending duplicates.
            .ColumnCount = 0
            .RowHeadersVisible = False
        End With

        ' IIf(flag = 1, True, False) gives True only for exactly 1, so 0 or any other value
        ' produces False.
        CreateTextBoxCol(Grd, "Trans #", IIf(TransIdDetail_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Temp Trans #", False, 0)
        ' This column exists only when the flag is 1, so when it is off, every later column moves
        ' one position to the left.
        If party2trans_visible = 1 Then
            CreateTextBoxCol(Grd, "customer2_saletaxdId", False, 0)
        End If
        ' The three link columns are added only for linked grids; DetailLinked then decides
        ' whether they are shown.
        If Linked_Grid Then
            CreateTextBoxCol(Grd, "Link #", IIf(DetailLinked = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Link Ref", IIf(DetailLinked = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Link Dt", IIf(DetailLinked = 1, True, False), 0)
        End If
        ' The first job block adds nine columns: the type id, master id and detail id stay hidden,
        ' and the six captioned columns follow Job_Visible. Each caption is built from
        ' job_caption.
        CreateTextBoxCol(Grd, "Against_VoucherTypeId", False, 0)
        CreateTextBoxCol(Grd, "Against " & job_caption, IIf(Job_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Against_mId", False, 0)
        CreateTextBoxCol(Grd, "Against " & job_caption & " Detail", IIf(Job_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Job_SaleTaxD_id", False, 0)
        CreateTextBoxCol(Grd, job_caption & " Item", IIf(Job_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, job_caption & " Qty.", IIf(Job_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, job_caption & " Checked Qty.", IIf(Job_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, job_caption & " Bal. Qty.", IIf(Job_Visible = 1, True, False), 0)

        ' This is the same nine-column pattern for the second job, using job2_caption and
        ' Job2_Visible.
        CreateTextBoxCol(Grd, "Against2_VoucherTypeId", False, 0)
        CreateTextBoxCol(Grd, "Against " & job2_caption, IIf(Job2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Against2_mId", False, 0)
        CreateTextBoxCol(Grd, "Against " & job2_caption & " Detail", IIf(Job2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Job2_SaleTaxD_id", False, 0)
        CreateTextBoxCol(Grd, job2_caption & " Item", IIf(Job2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, job2_caption & " Qty.", IIf(Job2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, job2_caption & " Checked Qty.", IIf(Job2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, job2_caption & " Bal. Qty.", IIf(Job2_Visible = 1, True, False), 0)

        ' Each hidden id column is placed directly before the display column it belongs to, with
        ' its own visibility flag. "Group Tag Name" and "Group" share group_visible.
        CreateTextBoxCol(Grd, "Order_SaleTaxD_id", False, 0)
        CreateTextBoxCol(Grd, "Order", IIf(Order_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Contract_id", False, 0)
        CreateTextBoxCol(Grd, "Contract #", IIf(Contract_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "grouptag_itemid", False, 0)
        CreateTextBoxCol(Grd, "Group Tag Name", IIf(group_visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Group", IIf(group_visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Tag_id", False, 0)
        CreateTextBoxCol(Grd, "Tag", IIf(TagD_Visible = 1, True, False), 0)

        ' The location headers come from FromLocationD_Caption and ToLocationD_Caption, and the
        ' hidden location number columns sit beside them.
        CreateTextBoxCol(Grd, "From Location #", False, 0)
        CreateTextBoxCol(Grd, FromLocationD_Caption, IIf(FromLocationD_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "To Location #", False, 0)
        CreateTextBoxCol(Grd, ToLocationD_Caption, IIf(ToLocationD_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "QtyIMEI_Id", False, 0)

        Dim DetailColumnId As String
        ' Each pass reads one character of DetailColumn_Sorting. For example, "QIAR" adds the
        ' quantity, item, A and R groups in that order. Mid returns an empty string past the end
        ' of the string, so a shorter string skips the remaining passes. Other letters are
        ' ignored, and a repeated letter adds its group twice.
        For Cntr As Integer = 1 To 4
            DetailColumnId = Mid(DetailColumn_Sorting, Cntr, 1)

            If DetailColumnId = "I" Then
                SetupDetailGrid_I(Grd)
            ElseIf DetailColumnId = "Q" Then
                SetupDetailGrid_Q(Grd)
            ElseIf DetailColumnId = "R" Then
                SetupDetailGrid_R(Grd)
            ElseIf DetailColumnId = "A" Then
                SetupDetailGrid_A(Grd)

            End If
        Next

        ' These trailing columns always come after the ordered groups, whatever
        ' DetailColumn_Sorting holds.
        CreateTextBoxCol(Grd, "Linked with", IIf(DetailLinked = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Linked Ref.", IIf(DetailLinked = 1, True, False), 0)
        CreateTextBoxCol(Grd, "DC", False, 0)
        CreateTextBoxCol(Grd, "S.No.", IIf(SeqIdDetail_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Weight_Caption, IIf(WeightVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Edit_Status", False, 0)
        CreateTextBoxCol(Grd, "Type", IIf(LineItemTransType_Visible = 1, True, False), 0)
        ' Setting RowCount to zero leaves an empty grid with the new column layout.
        Grd.RowCount = 0

        ' This runs after all groups have been added, so the lettered builders' columns are
        ' covered too, and header clicks cannot reorder the rows.
        For Each Column As DataGridViewColumn In Grd.Columns
            Column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub


    ''' <summary>
    ''' Adds the item identity, size, color, line remark and serial or attribute columns to Grd.
    ''' </summary>
    Private Sub SetupDetailGrid_I(ByVal Grd As DataGridView)

        CreateTextBoxCol(Grd, "Item #", IIf(ItemId_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Item Local #", IIf(ItemDisplayId_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Barcode_Caption, IIf(BarcodeActive = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Item / Product Name", True, 0)

        ' Size columns exist only when Size_Visible = 1, so the inner IIf there always yields
        ' True. Color works the same way with color_visible.
        If Size_Visible = 1 Then
            CreateTextBoxCol(Grd, "size_id", False, 0)
            CreateTextBoxCol(Grd, "Size", IIf(Size_Visible = 1, True, False), 0)
        End If

        If color_visible = 1 Then
            CreateTextBoxCol(Grd, "color_id", False, 0)
            CreateTextBoxCol(Grd, "Color", IIf(color_visible = 1, True, False), 0)
        End If

        CreateTextBoxCol(Grd, LineRemark_Caption, IIf(LineRemarks_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, LineRemark2_Caption, IIf(LineRemarks2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, LineRemark3_Caption, IIf(LineRemarks3_Visible = 1, True, False), 0)

        ' In non-compact mode, the serial number and five attributes each get a "Print" column
        ' (header is "Print", a line break, then the caption) and a value column. The value column
        ' needs Serialized_Inventory = 1, a non-empty caption and the field's visible flag. The
        ' Print column also needs Serialized_Inventory_Print = 1 and the field's own print flag.
        ' For example, Serialized_Inventory = 1, Attrib1_Caption "Lot", Attrib1_Visible = 1 and
        ' Serialized_Inventory_Print = 0 shows "Lot" but hides its Print column. If Compact is
        ' neither 0 nor 1, neither branch runs, no serial columns are added and Grd_Serial is left
        ' untouched.
        If Serialized_Inventory_Compact = 0 Then
            CreateTextBoxCol(Grd, "Print" & vbCrLf & SerialNumber_Caption, IIf(Serialized_Inventory = 1 And (Len(SerialNumber_Caption) > 0 And Serial_visible = 1 And Serialized_Inventory_Print = 1 And Serial_Print_visible = 1), True, False), 0)
            CreateTextBoxCol(Grd, SerialNumber_Caption, IIf(Serialized_Inventory = 1 And (Len(SerialNumber_Caption) > 0 And Serial_visible = 1), True, False), 0)

            CreateTextBoxCol(Grd, "Print" & vbCrLf & Attrib1_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib1_Caption) > 0 And Attrib1_Visible = 1 And Serialized_Inventory_Print = 1 And Attrib1_Print_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd, Attrib1_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib1_Caption) > 0 And Attrib1_Visible = 1), True, False), 0)

            CreateTextBoxCol(Grd, "Print" & vbCrLf & Attrib2_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib2_Caption) > 0 And Attrib2_Visible = 1 And Serialized_Inventory_Print = 1 And Attrib2_Print_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd, Attrib2_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib2_Caption) > 0 And Attrib2_Visible = 1), True, False), 0)

            CreateTextBoxCol(Grd, "Print" & vbCrLf & Attrib3_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib3_Caption) > 0 And Attrib3_Visible = 1 And Serialized_Inventory_Print = 1 And Attrib3_Print_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd, Attrib3_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib3_Caption) > 0 And Attrib3_Visible = 1), True, False), 0)

            CreateTextBoxCol(Grd, "Print" & vbCrLf & Attrib4_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib4_Caption) > 0 And Attrib4_Visible = 1 And Serialized_Inventory_Print = 1 And Attrib4_Print_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd, Attrib4_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib4_Caption) > 0 And Attrib4_Visible = 1), True, False), 0)

            CreateTextBoxCol(Grd, "Print" & vbCrLf & Attrib5_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib5_Caption) > 0 And Attrib5_Visible = 1 And Serialized_Inventory_Print = 1 And Attrib5_Print_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd, Attrib5_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib5_Caption) > 0 And Attrib5_Visible = 1), True, False), 0)

            ' In this mode, serial values are entered in the main grid itself, so the side grid is
            ' hidden.
            Grd_Serial.Visible = False

        ElseIf Serialized_Inventory_Compact = 1 Then
            ' In compact mode, only the six value columns are added and all are hidden, with no
            ' Print columns. This gives six columns here instead of twelve, which moves every
            ' later column.
            CreateTextBoxCol(Grd, SerialNumber_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib1_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib2_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib3_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib4_Caption, False, 0)
            CreateTextBoxCol(Grd, Attrib5_Caption, False, 0)

            ' Grd_Serial becomes the visible place for serial data. It is cleared and rebuilt each
            ' time so its columns do not pile up across calls.
            Grd_Serial.Visible = True

            With Grd_Serial
                .ColumnCount = 0
                .RowHeadersVisible = False
            End With


            ' In the side grid, Item # comes first, the six fields use the same visibility rules
            ' as the non-compact value columns, and Edit_Status is last and hidden.
            CreateTextBoxCol(Grd_Serial, "Item #", IIf(ItemId_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_Serial, SerialNumber_Caption, IIf(Serialized_Inventory = 1 And (Len(SerialNumber_Caption) > 0 And Serial_visible = 1), True, False), 0)

            CreateTextBoxCol(Grd_Serial, Attrib1_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib1_Caption) > 0 And Attrib1_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib2_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib2_Caption) > 0 And Attrib2_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib3_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib3_Caption) > 0 And Attrib3_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib4_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib4_Caption) > 0 And Attrib4_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd_Serial, Attrib5_Caption, IIf(Serialized_Inventory = 1 And (Len(Attrib5_Caption) > 0 And Attrib5_Visible = 1), True, False), 0)
            CreateTextBoxCol(Grd_Serial, "Edit_Status", False, 0)

        End If

    End Sub

    ''' <summary>
    ''' Adds the quantity group to Grd. The main Qty_Caption column is always shown, and the other
    ''' quantity columns are controlled by their own flags.
    ''' </summary>
    Private Sub SetupDetailGrid_Q(ByVal Grd As DataGridView)

        CreateTextBoxCol(Grd, "Qty. Type", IIf(FOC_Active = 1, True, False), 0)
        CreateTextBoxCol(Grd, Qty4_Caption, IIf(Qty4_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Qty3_Caption, IIf(Qty3_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Qty2_Caption, IIf(Qty2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Qty_Caption & " in Hand", IIf(QtyInHandColumn_Visible = 1, True, False), 0)

        CreateTextBoxCol(Grd, Qty_Caption, True, 0)
        CreateTextBoxCol(Grd, "QtyUnit_id", False, 0)
        CreateTextBoxCol(Grd, Qty_Caption & " Unit", IIf(Unit_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Total Pcs", IIf(TotalPcs_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Stick Count", IIf(TotalPacking_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Total Qty", IIf(TotalQty_Visible = 1, True, False), 0)
        ' The Against, Raise, Wastage and Total quantities each sit next to a hidden unit id
        ' column. Against and Wastage need Job_Visible = 1 and Wastage_Visible = 1. Raise, Raise %
        ' and Total Qty. also need Wastage_Editable = 1, and every unit caption column also needs
        ' Unit_Visible = 1. For example, Job 1, Wastage 1, Editable 0 and Unit 1 show the Against
        ' and Wastage columns with their units but hide all the Raise and Total Qty. columns.
        CreateTextBoxCol(Grd, "Against " & Qty_Caption, IIf(Job_Visible = 1 And Wastage_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "AgainstQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd, "Against " & Qty_Caption & " Unit", IIf(Job_Visible = 1 And Wastage_Visible = 1 And Unit_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Raise " & Qty_Caption, IIf(Job_Visible = 1 And Wastage_Visible = 1 And Wastage_Editable = 1, True, False), 0)
        CreateTextBoxCol(Grd, "RaiseQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd, "Raise " & Qty_Caption & " Unit", IIf(Job_Visible = 1 And Wastage_Visible = 1 And Wastage_Editable = 1 And Unit_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Raise %", IIf(Job_Visible = 1 And Wastage_Visible = 1 And Wastage_Editable = 1, True, False), 0)

        CreateTextBoxCol(Grd, "Wastage " & Qty_Caption, IIf(Job_Visible = 1 And Wastage_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "WastageQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd, "Wastage " & Qty_Caption & " Unit", IIf(Job_Visible = 1 And Wastage_Visible = 1 And Unit_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Wastage %", IIf(Job_Visible = 1 And Wastage_Visible = 1, True, False), 0)

        ' This header is "Total Qty." with a period, which is separate from the earlier "Total
        ' Qty" that follows TotalQty_Visible.
        CreateTextBoxCol(Grd, "Total Qty.", IIf(Job_Visible = 1 And Wastage_Visible = 1 And Wastage_Editable = 1, True, False), 0)
        CreateTextBoxCol(Grd, "TotalQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd, "Total Qty. Unit", IIf(Job_Visible = 1 And Wastage_Visible = 1 And Wastage_Editable = 1 And Unit_Visible = 1, True, False), 0)

        ' Last Rate and Last Date share LastRateDate_Visible, so both are shown or both are
        ' hidden.
        CreateTextBoxCol(Grd, "Last Rate", IIf(LastRateDate_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Last Date", IIf(LastRateDate_Visible = 1, True, False), 0)

    End Sub

End Class
