' Writes one item's per-size prices into the items_sizes table, taking them from the form's
' twenty-five numbered size slots. In edit mode Save_ItemsSizes first deletes every row stored for
' the item id. It then walks slots 1 to 25 in order and inserts one row for each slot whose label
' Tag converts to a positive number. Each row joins the shared item id and currency selection with
' that slot's four price boxes. The values are staged in one reused two-row array, and that array
' also supplies the column list and parameter names of the insert. Every command runs on the
' form's conn field, which must already be open when the method is called.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only an argument equal to "Edit" triggers the delete, and any other value, such as "Add",
    ''' only appends rows. In edit mode the delete followed by fresh inserts is how the stored rows
    ''' come to match the slots: a slot whose Tag is now zero gets no new row. Nothing here checks
    ''' for existing rows, so calling the method twice outside edit mode for the same item inserts
    ''' the same slots again.
    ''' </summary>
    Private Sub Save_ItemsSizes(ByVal AddorEdit As String)
        ' The delete has to run before any insert, so that after the method the item's rows are
        ' exactly those of the currently active slots. The id is passed through MyConvertToDecimal
        ' and concatenated into the SQL text as a number. The inserts below pass Txt_ItemId.Text
        ' through a parameter instead. cmd1 exists only inside this single-line If.
        If AddorEdit = "Edit" Then Dim cmd1 As New MySqlCommand("delete from items_Sizes where item_id=" & Common.MyConvertToDecimal(Txt_ItemId.Text), conn) : cmd1.ExecuteNonQuery()
        ' sql_str is declared once for the whole method, so every block clears it before its
        ' column-list loop appends to it.
        Dim sql_str As String
        ' Row 0 holds column names and row 1 the matching values, with columns 0 to 6 covering the
        ' seven fields. The bounds (2, 7) give indexes 0..2 and 0..7, but only rows 0 and 1 and
        ' columns 0 to 6 are ever read. All twenty-five blocks share this one array, and each
        ' block rewrites all seven pairs before reading them, so values from an earlier slot never
        ' reach a later insert.
        Dim Fld_Names(,) As Object = New Object(2, 7) {} 'Required Fields 
        ' CStr turns a Tag of Nothing into an empty string, so the conversion always receives
        ' text. The slot is written only when the converted value is above zero. For example, a
        ' Tag of 3 passes 3 > 0.0 and produces a row, while a Tag of 0 skips the whole block and
        ' slot 1 stores nothing.
        If Common.MyConvertToDecimal(CStr(Lbl_Size1.Tag)) > 0.0 Then
            ' The item id is stored as the text box's raw string, unlike the converted number the
            ' delete uses.
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            ' size_id receives the Tag object itself, not the converted number tested above, so
            ' the stored value keeps whatever type the Tag holds.
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size1.Tag
            ' The currency comes from one combo box, so every active slot of the item is saved
            ' with the same currency.
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            ' The four price boxes belong to slot 1 only through their suffix number. When a slot
            ' is added or edited, the label and all four boxes must carry the same suffix, or
            ' another slot's price is stored without any error.
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP1.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate1.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate1.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate1.Text)
            ' sql_val is declared inside the If block, so each block starts its own empty
            ' placeholder list.
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                ' IIf adds a comma before every name except the first. After i = 0 the list is
                ' "item_id", after i = 1 it is "item_id,size_id", and after i = 6 it holds all
                ' seven names. IIf evaluates both branches, which is harmless here because both
                ' are string literals.
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                ' This builds "@v0,@v1,@v2,@v3,@v4,@v5,@v6". Position i in this list lines up with
                ' position i in the column list, so @v3 fills retail_price.
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            ' Each value Fld_Names(1, i) is bound under the same name @v plus i used in the SQL
            ' text, which pairs it with the column name Fld_Names(0, i). Every block builds a new
            ' MySqlCommand, so these names never clash with parameters bound for another slot.
            ' AddWithValue takes its parameter type from the .NET value, so the prices go as
            ' decimals and item_id as a string.
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            ' ExecuteNonQuery needs conn to be open. No transaction is attached to these commands
            ' here, so an exception from this insert ends the method. The delete and any earlier
            ' inserts stay in effect, and the later slots are never written.
            cmd.ExecuteNonQuery()
        End If
        ' Slot 2 follows slot 1's steps with its own label and boxes. Each slot is tested on its
        ' own, so slot 2 can be saved while slot 1 is empty, and gaps in the active slots are
        ' allowed.
        If Common.MyConvertToDecimal(CStr(Lbl_Size2.Tag)) > 0.0 Then
            ' Writing all seven pairs again is what keeps stale data out. If a block skipped one
            ' assignment, the value left by the previous active slot would be inserted for this
            ' slot.
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size2.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP2.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate2.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate2.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate2.Text)
            ' Clearing sql_str matters here. Without it, slot 2 would append a comma and seven
            ' more names to slot 1's list, giving fourteen columns against seven placeholders, and
            ' the insert would fail.
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' Trace for slot 3: suppose its Tag converts to 7, Txt_ItemId.Text is "12" and the
        ' currency SelectedValue is 2. The command becomes insert into items_sizes
        ' (item_id,size_id,currency_id,retail_price,discounted_price,min_price,cost_price) values
        ' (@v0,...,@v6). It is bound with @v0 = "12", @v1 = the Tag, @v2 = 2, and the four
        ' converted slot-3 prices.
        If Common.MyConvertToDecimal(CStr(Lbl_Size3.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size3.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP3.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate3.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate3.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate3.Text)
            ' This block's column list comes out identical to every other block's, because the
            ' names in row 0 are fixed. The list is rebuilt only because the code is repeated per
            ' slot.
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If

        ' Rows are inserted in slot order. With slots 2 and 4 active, slot 2's row is written
        ' first. The slot number itself is not stored in any column.
        If Common.MyConvertToDecimal(CStr(Lbl_Size4.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size4.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP4.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate4.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate4.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate4.Text)
            ' As in every block, sql_val starts empty here, so the placeholder list never carries
            ' over from slot 3.
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' Only the Tag's value identifies the size in the stored row. If two slots hold the same
        ' Tag value, each inserts its own row with the same item_id and size_id.
        If Common.MyConvertToDecimal(CStr(Lbl_Size5.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size5.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP5.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate5.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate5.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate5.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' No relation among the four prices is checked here. A minimum price above the retail
        ' price, for example, is stored exactly as converted.
        If Common.MyConvertToDecimal(CStr(Lbl_Size6.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size6.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP6.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate6.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate6.Text)
            ' cost_price is always the seventh pair, index 6, which is the last index both loops
            ' visit.
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate6.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' The gate looks only at the label Tag, not at the price boxes. A slot with a positive Tag
        ' and blank price boxes still inserts a row, carrying whatever MyConvertToDecimal returns
        ' for the empty text.
        If Common.MyConvertToDecimal(CStr(Lbl_Size7.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size7.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP7.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate7.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate7.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate7.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' If Cmb_Curr has no selection, SelectedValue is Nothing. That same Nothing is handed to
        ' AddWithValue for the currency of every active slot.
        If Common.MyConvertToDecimal(CStr(Lbl_Size8.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size8.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP8.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate8.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate8.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate8.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' The number of statements equals the number of active slots, plus one delete in edit
        ' mode. For example, with slots 1, 9 and 25 active an edit runs one delete and three
        ' inserts.
        If Common.MyConvertToDecimal(CStr(Lbl_Size9.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size9.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP9.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate9.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate9.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate9.Text)
            ' Both loop counters stop at 6 because exactly seven pairs are staged. Raising one
            ' bound without the other would make the column and placeholder counts differ.
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' To store a new column, every block needs an assignment at index 7 and both of its loop
        ' bounds raised to 7. The array already has room at index 7 but not beyond it.
        If Common.MyConvertToDecimal(CStr(Lbl_Size10.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size10.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP10.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate10.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate10.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate10.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' No slot reads another slot's controls, so a change to one block's control names leaves
        ' the other twenty-four blocks unaffected.
        If Common.MyConvertToDecimal(CStr(Lbl_Size11.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size11.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP11.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate11.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate11.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate11.Text)
            ' The declaration here is scoped to this If block, so the name sql_val can appear
            ' again in the next block without conflict.
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' cmd is declared inside the If as well, so each block's command is a separate variable
        ' and is only created when its slot is active.
        If Common.MyConvertToDecimal(CStr(Lbl_Size12.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size12.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP12.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate12.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate12.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate12.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            ' Parameters are added in index order 0 to 6, but they are matched to the SQL by name,
            ' so their order does not decide which column each value fills.
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' The test is a strict greater-than, so a Tag converting to a negative number such as -1
        ' skips the slot just as zero does.
        If Common.MyConvertToDecimal(CStr(Lbl_Size13.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size13.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP13.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate13.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate13.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate13.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' In edit mode a slot whose Tag has been cleared to zero loses its old row through the
        ' delete, and this test stops it from being re-created.
        If Common.MyConvertToDecimal(CStr(Lbl_Size14.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size14.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP14.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate14.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate14.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate14.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' The price boxes with suffix 15 feed only this row. A value typed into them is ignored
        ' whenever Lbl_Size15's Tag is not positive.
        If Common.MyConvertToDecimal(CStr(Lbl_Size15.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size15.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP15.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate15.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate15.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate15.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' The item id is read fresh from Txt_ItemId.Text in every block. If the text changed while
        ' the method was running, later rows would carry the new value.
        If Common.MyConvertToDecimal(CStr(Lbl_Size16.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size16.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP16.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate16.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate16.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate16.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' A failure in this block's insert leaves slots 1 to 16 already written and slots 17 to 25
        ' missing.
        If Common.MyConvertToDecimal(CStr(Lbl_Size17.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size17.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP17.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate17.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate17.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate17.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' Slot 18 shares the same currency value read for all earlier slots, because Cmb_Curr is
        ' read again here with no change in between.
        If Common.MyConvertToDecimal(CStr(Lbl_Size18.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size18.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP18.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate18.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate18.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate18.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' Each active slot writes exactly one row, so an item saved with every slot active ends up
        ' with twenty-five rows.
        If Common.MyConvertToDecimal(CStr(Lbl_Size19.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size19.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP19.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate19.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate19.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate19.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' Nothing stops the same size id from being saved twice, since the duplicate check depends
        ' only on what the Tag values hold.
        If Common.MyConvertToDecimal(CStr(Lbl_Size20.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size20.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP20.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate20.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate20.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate20.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' The Tag is converted twice in effect: once for this test, and once more when it is
        ' passed unconverted as size_id in the parameter below.
        If Common.MyConvertToDecimal(CStr(Lbl_Size21.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size21.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP21.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate21.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate21.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate21.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' The block pattern is identical for each slot: test the Tag, stage the seven pairs, build
        ' both lists, bind and execute.
        If Common.MyConvertToDecimal(CStr(Lbl_Size22.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size22.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP22.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate22.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate22.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate22.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' After this block only slots 24 and 25 remain, and any inserts already done are not
        ' rolled back if a later one fails.
        If Common.MyConvertToDecimal(CStr(Lbl_Size23.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size23.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP23.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate23.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate23.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate23.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' Slot 24 reads its own four price boxes, and none of its values depend on the results of
        ' earlier inserts.
        If Common.MyConvertToDecimal(CStr(Lbl_Size24.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size24.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP24.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate24.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate24.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate24.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            cmd.ExecuteNonQuery()
        End If
        ' This is the last slot, and after it the method returns without a result, so the caller
        ' cannot tell how many rows were inserted.
        If Common.MyConvertToDecimal(CStr(Lbl_Size25.Tag)) > 0.0 Then
            Fld_Names(0, 0) = "item_id" : Fld_Names(1, 0) = Txt_ItemId.Text
            Fld_Names(0, 1) = "size_id" : Fld_Names(1, 1) = Lbl_Size25.Tag
            Fld_Names(0, 2) = "currency_id" : Fld_Names(1, 2) = Cmb_Curr.SelectedValue
            Fld_Names(0, 3) = "retail_price" : Fld_Names(1, 3) = Common.MyConvertToDecimal(Txt_SizesMRP25.Text)
            Fld_Names(0, 4) = "discounted_price" : Fld_Names(1, 4) = Common.MyConvertToDecimal(Txt_SizesDiscRate25.Text)
            Fld_Names(0, 5) = "min_price" : Fld_Names(1, 5) = Common.MyConvertToDecimal(Txt_SizesMinRate25.Text)
            Fld_Names(0, 6) = "cost_price" : Fld_Names(1, 6) = Common.MyConvertToDecimal(Txt_SizesCostRate25.Text)
            sql_str = "" : Dim sql_val As String = ""
            For i As Integer = 0 To 6
                sql_str &= IIf(sql_str = "", "", ",") & Fld_Names(0, i)
                sql_val &= IIf(sql_val = "", "", ",") & "@v" & i
            Next : Dim cmd As New MySqlCommand("insert into items_sizes (" & sql_str & ") values (" & sql_val & ")", conn)
            For i As Integer = 0 To 6 : cmd.Parameters.AddWithValue("@v" & i, Fld_Names(1, i)) : Next
            ' When this final insert succeeds, the table holds one row per active slot for the
            ' item, written in slot order.
            cmd.ExecuteNonQuery()
        End If
    End Sub

End Class
