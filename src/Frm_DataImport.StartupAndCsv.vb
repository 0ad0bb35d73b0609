' Handles a data-import child form of the main MDI window: converting between comma-separated text
' and arrays, toggling the shared side menu, closing, and checking rights when the form is first
' shown. Me_Shown runs a rights query keyed on the form's Tag and the logged-in user name, and
' disposes the form if no right is found. The menu toggle and close handlers both set mdiMain's
' left padding and Panel1 visibility, so the menu and its 230-pixel margin change together.
' ChangeTextofControlOnAllOpenForms relabels the menu button on every other open form and lays
' each one out again.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_DataImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits on every comma with no handling of quotes; an empty string yields a one-element array
    ''' holding an empty string.
    ''' </summary>
    Private Function CSV2Array(ByVal csv As String) As System.Array
        Return csv.Split(","c)
    End Function

    ''' <summary>
    ''' Converts each element through MyConvertToDecimal, adds ConstantToAdd, and joins the results
    ''' with commas; for example, elements converting to 3 and 5 with a constant of 10 give "13,15".
    ''' An empty array gives "0" rather than an empty string.
    ''' </summary>
    Private Function Array2CSV(ByVal arr As System.Array, ByVal ConstantToAdd As Long) As String
        Dim i As Integer

        If arr.Length > 0 Then
            Array2CSV = (MyConvertToDecimal(arr(0)) + ConstantToAdd)
            For i = 1 To arr.Length - 1
                Array2CSV = Array2CSV & "," & (MyConvertToDecimal(arr(i)) + ConstantToAdd)
            Next
        Else
            Array2CSV = "0"
        End If
    End Function

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click

        ' The 230-pixel left padding leaves room for the side menu; zero padding lets child forms
        ' use the full width once the menu is hidden.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim pN As New Padding
            pN.Left = 230
            mdiMain.Padding = pN
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True

        Else
            Dim pN As New Padding
            pN.Left = 0
            mdiMain.Padding = pN
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Only direct children of each form are searched, so a control nested in a panel is not found;
    ''' the main window is skipped by name.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim frm As Form
        Dim ctl As Control
        For Each frm In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctl In frm.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
                        ' Layout is redone for each form where the control matched, so with
                        ' cascading on, the whole MDI layout is applied once per matching form.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If

                        ' Leaves only the control loop, so the search goes on with the next form.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of two means only the main window and this form are open, so closing this one
        ' brings back the menu and its padding.
        If My.Application.OpenForms.Count = 2 Then
            Dim pN As New Padding
            pN.Left = 230
            mdiMain.Padding = pN
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Com As MySqlCommand
        Com = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Com.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Com.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim cnt As Integer
        ' With no matching row, ExecuteScalar gives Nothing, which converts to 0 and is treated as
        ' having no right.
        cnt = Com.ExecuteScalar
        If cnt = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        Else
            Lbl_FormCaption.Text = Me.Text
            If mdiMain.TableLayoutPanel1.Visible = True Then
                Cmd_ShowMenu.Text = "Hide &Menu"
            Else
                Cmd_ShowMenu.Text = "Show &Menu"
            End If
            If AutoCascadeWindow = 1 Then
                mdiMain.LayoutMdi(MdiLayout.Cascade)
            Else
                Me.Left = 0
                Me.Top = 0
                Me.Width = mdiMain.DisplayRectangle.Width - 7
                Me.Height = mdiMain.DisplayRectangle.Height - 7
            End If
        End If

    End Sub
End Class
