' Declares the state of a Windows Forms window: the controls for an entry page, a status page, a
' list page with search fields and a results grid, and a setup page, plus toolbars and navigation
' buttons. It also holds two sets of MySQL command, adapter and dataset objects, and a large block
' of caption, visibility, voucher-type and unit-id settings, all at their type defaults. New must
' call InitializeComponent before anything else, because every control field is Nothing until
' then. Dispose releases the designer's component container and then always hands off to the base
' Form.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_SizingOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This holds designer-created components that need disposing. It stays Nothing when the
    ''' designer adds none, which is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' As a Long this starts at 0, and anything that needs an Integer, such as a collection index,
    ''' has to narrow it. CInt throws an OverflowException once the value passes Integer.MaxValue.
    ''' </summary>
    Private RowPosition As Long
    ''' <summary>
    ''' This starts empty, so it matches neither mode until it is set.
    ''' </summary>
    Private AddorEdit As String = "" 'Used in Save Record Function. to replace insert or update query
    ''' <summary>
    ''' Every control field here is Friend WithEvents. Friend lets any code in the same assembly
    ''' reach it. Assigning a new instance to the field moves any Handles-clause handlers from the
    ''' old control to the new one, so swapping a control at runtime keeps its event wiring.
    ''' </summary>
    Friend WithEvents Dt_SizingOrder As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DtSaleTax As System.Windows.Forms.Label
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_PartyName As System.Windows.Forms.Label
    Friend WithEvents lbl_Ref As System.Windows.Forms.Label
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Txt_CustomerDetail As System.Windows.Forms.Label
    Friend WithEvents Txt_CustomerCellNo As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Customer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_YarnBags As System.Windows.Forms.Label
    Friend WithEvents Cmb_YarnBags As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_RequiredQuality As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_RequiredQuality As System.Windows.Forms.Label
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Entry As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Status As System.Windows.Forms.TabPage
    Friend WithEvents Tab_List As System.Windows.Forms.TabPage
    Friend WithEvents SlcMultiCombo_CustomerFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_ItemFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Lbl_PartyNameFind As System.Windows.Forms.Label
    ''' <summary>
    ''' Dt_From/Dt_To and Txt_VoucherIdFrom/Txt_VoucherIdTo are declared as independent controls.
    ''' Nothing here stops From from being later or larger than To, so code that builds a range from
    ''' them has to handle a reversed or equal pair.
    ''' </summary>
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Txt_RemarksFind As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Txt_RefFind As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    'Saving
    Private sqlCmd_SizingOrder As New MySqlCommand 'To insert or Update
    ''' <summary>
    ''' Field initializers create this dataset, the adapter and the command beside it as soon as the
    ''' form instance exists, before InitializeComponent runs, and they are reused for the form's
    ''' whole life. A later Fill into the same DataSet appends rows to a table that already holds
    ''' them, unless the table is cleared first or a primary key lets the rows merge.
    ''' </summary>
    Private ds_SizingOrder As New DataSet 'For Laoding Record
    ''' <summary>
    ''' A MySqlDataAdapter needs its SelectCommand set before Fill can run. It is a separate object
    ''' from sqlCmd_SizingOrder, so a query put on one is not seen by the other unless it is
    ''' assigned across.
    ''' </summary>
    Private da_SizingOrder As New MySqlDataAdapter 'Forms Main Record
    ''' <summary>
    ''' This defaults to 0 until a record is loaded or an owner is set.
    ''' </summary>
    Private RecordOwner_UserId As Integer
    Private VoucherType_Id As Integer

    'sizing_fields_properties
    Private RequiredQuality_Caption As String
    ''' <summary>
    ''' This flag is a String, while every other _Visible flag in this group is an Integer. Code
    ''' that reads or sets it must treat it as text, not as a number.
    ''' </summary>
    Private RequiredQuality_Visible As String
    ''' <summary>
    ''' From here the settings come in caption/visibility pairs. The caption Strings start as
    ''' Nothing, not empty. VB's = operator treats Nothing as equal to an empty string, but a direct
    ''' member call such as Trim or Length on an unset caption throws NullReferenceException.
    ''' </summary>
    Private YarnBrand_Caption As String
    ''' <summary>
    ''' The Integer visibility flags default to 0, so an unset flag reads the same as an explicit 0
    ''' and the two cases cannot be told apart.
    ''' </summary>
    Private YarnBrand_Visible As Integer
    Private YarnCount_Caption As String
    Private YarnCount_Visible As Integer
    Private YarnType_Caption As String
    Private YarnType_Visible As Integer
    Private YarnBags_Caption As String
    Private YarnBags_Visible As Integer
    Private ConesInAbag_Caption As String
    Private ConesInAbag_Visible As Integer
    Private BeamSpace_Caption As String
    Private BeamSpace_Visible As Integer
    Private BeamBrand_Caption As String
    Private BeamBrand_Visible As Integer
    Private BagsUseInWarping_Caption As String
    Private BagsUseInWarping_Visible As Integer
    Private Ends_Caption As String
    Private Ends_Visible As Integer
    Private ConeLength_Caption As String
    Private ConeLength_Visible As Integer
    Private WarpingBeam_Caption As String
    Private WarpingBeam_Visible As Integer
    Private WarpingLength_Caption As String
    Private WarpingLength_Visible As Integer
    Private RequiredSizedBeam_Caption As String
    Private RequiredSizedBeam_Visible As Integer
    Private RequiredLengthPerBeam_Caption As String
    Private RequiredLengthPerBeam_Visible As Integer
    Private YarnWeight_Caption As String
    Private YarnWeight_Visible As Integer


    'Form Properties Setting Variables
    Private NavigationBar_Visible As Integer
    ''' <summary>
    ''' StartupTab_Name is a String that stays Nothing, naming no tab page, until it is assigned.
    ''' </summary>
    Private StartupTab_Name As String
    ''' <summary>
    ''' ShowResult_Auto, AutoRefreshAfterDataManipulation and NavigationBar_Visible are Integers,
    ''' not Booleans. When VB tests one as a condition or passes it through CBool, every nonzero
    ''' value counts as True, so 1 and -1 both mean on and only 0 means off.
    ''' </summary>
    Private ShowResult_Auto As Integer
    Private AutoRefreshAfterDataManipulation As Integer
    Private PrintType_Id As Integer
    ''' <summary>
    ''' Each lookup list has its own voucher type id, separate from VoucherType_Id, so the customer,
    ''' brand, count, type and beam brand lists can each use a different type.
    ''' </summary>
    Private Party_VoucherTypeId As Integer
    Private YarnBrand_VoucherTypeId As Integer
    Private YarnCount_VoucherTypeId As Integer
    Private YarnType_VoucherTypeId As Integer
    Private BeamBrand_VoucherTypeId As Integer

    ''' <summary>
    ''' Each measured field has a unit id here. All of them default to 0 until assigned, so 0 has to
    ''' be handled wherever they are read before that.
    ''' </summary>
    Private BagsUseInWarpingEqualunit_id As Integer
    Private BeamSpaceEqualunit_id As Integer
    Private ConeLengthEqualunit_id As Integer
    Private ConesInAbagEqualunit_id As Integer
    Private RequiredLengthPerBeamEqualunit_id As Integer
    Private RequiredSizedBeamEqualunit_id As Integer
    Private WarpingBeamEqualunit_id As Integer
    Private WarpingLengthEqualunit_id As Integer
    Private YarnBagsEqualunit_id As Integer
    Private YarnWeightEqualunit_id As Integer

    ''' <summary>
    ''' These three objects are created with the form and are not added to components, so Dispose
    ''' below does not release them.
    ''' </summary>
    Private Cmd_Results As New MySqlCommand
    Private ds_Results As New DataSet
    Private da_Results As New MySqlDataAdapter
    ''' <summary>
    ''' DateCase starts at 0, and this declaration fixes no range for it, so 0 has to be handled as
    ''' a valid case wherever it is read before being set.
    ''' </summary>
    Private DateCase As Integer
    ''' <summary>
    ''' Cmd_ShowResults and Cmd_ShowMenu are Buttons. Cmd_Results above uses the same prefix but is
    ''' a MySqlCommand, so check the declared type before using any Cmd_ name.
    ''' </summary>
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Dragging starts as False. BeginX and BeginY stay 0 until they are set.
    ''' </summary>
    Private dragging As Boolean = False
    Private beginX As Integer
    Private beginY As Integer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' While nothing is selected in either combo box, its SelectedItem and SelectedValue are
    ''' Nothing and SelectedIndex is -1, so code reading the company or fiscal year must allow for
    ''' that.
    ''' </summary>
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Tb_Refresh is declared between Move_Previous and Move_Next. Declaration order says nothing
    ''' about the order on screen, which follows the order the items are added to the ToolStrip's
    ''' Items collection.
    ''' </summary>
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_PartyCode As System.Windows.Forms.Label
    ''' <summary>
    ''' Its Text is always a String. CInt or CLng on empty or non-numeric text throws an
    ''' InvalidCastException, while Val quietly returns 0, so the two conversions treat a blank id
    ''' differently.
    ''' </summary>
    Friend WithEvents Txt_CustId As System.Windows.Forms.TextBox
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' This is a ToolStripLabel, whose Text is a String. Tb_StatusTotalCount, the other count
    ''' label, is declared further down with the same type.
    ''' </summary>
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ProgressBar's Value must stay between its Minimum and Maximum, which default to 0 and 100.
    ''' Setting Value outside that range throws ArgumentOutOfRangeException, so a step count has to
    ''' be scaled or clamped before it is assigned.
    ''' </summary>
    Friend WithEvents PBar As System.Windows.Forms.ProgressBar
    Friend WithEvents SlcMultiCombo_YarnBrand As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_YarnBrand As System.Windows.Forms.Label
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_MoveFlpMaster As System.Windows.Forms.Button
    Friend WithEvents Tlp_DisplayId As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Flp_Master As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_DatedSaletax As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Ref As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_PartyCode As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_PartyName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_RequiredQuality As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_YarnBags As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_YarnBrand As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Remarks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_ResizeFlpMaster As System.Windows.Forms.Button
    Friend WithEvents ULabelX1 As iGreen.Controls.uControls.uLabelX.uLabelX
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo3 As slcMultiCombo.slcMultiCombo
    Friend WithEvents Grd_PicsD As System.Windows.Forms.DataGridView
    Friend WithEvents Flp_List As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_RefFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_CustomerFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_ItemFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_RemarksFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_VoucherIdFromTo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_DateFindFromTo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_YarnCount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_YarnCount As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_YarnCount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_YarnType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_YarnType As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_YarnType As slcMultiCombo.slcMultiCombo
    ''' <summary>
    ''' The ten measured fields that have an Equalunit_id above each also have a Txt_ TextBox and a
    ''' Cmb_ ComboBox of the same name. Ends and RequiredQuality have only a TextBox and no unit id,
    ''' and Cmb_YarnBags is declared much earlier than this TextBox.
    ''' </summary>
    Friend WithEvents Txt_YarnBags As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_BeamSpace As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_BeamSpace As System.Windows.Forms.Label
    Friend WithEvents Cmb_BeamSpace As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_BeamSpace As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_BeamBrand As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_BeamBrand As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_BeamBrand As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo1 As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_BagsUseInWarping As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_BagsUseInWarping As System.Windows.Forms.Label
    Friend WithEvents Cmb_BagsUseInWarping As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_BagsUseInWarping As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Ends As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Ends As System.Windows.Forms.Label
    Friend WithEvents Txt_Ends As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_ConeLength As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ConeLength As System.Windows.Forms.Label
    Friend WithEvents Cmb_ConeLength As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_ConeLength As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_WarpingBeam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_WarpingBeam As System.Windows.Forms.Label
    Friend WithEvents Cmb_WarpingBeam As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_WarpingBeam As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_WarpingLength As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_WarpingLength As System.Windows.Forms.Label
    Friend WithEvents Cmb_WarpingLength As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_WarpingLength As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_RequiredSizedBeam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_RequiredSizedBeam As System.Windows.Forms.Label
    Friend WithEvents Cmb_RequiredSizedBeam As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_RequiredSizedBeam As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_YarnWeight As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_YarnWeight As System.Windows.Forms.Label
    Friend WithEvents Cmb_YarnWeight As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_YarnWeight As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_ConesInAbag As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The lowercase lbl_ and txt_ prefixes on the ConesInAbag controls are harmless, because VB
    ''' identifiers are case-insensitive and any casing refers to the same field.
    ''' </summary>
    Friend WithEvents lbl_ConesInAbag As System.Windows.Forms.Label
    Friend WithEvents Cmb_ConesInAbag As System.Windows.Forms.ComboBox
    Friend WithEvents txt_ConesInAbag As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_RequiredLengthPerBeam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_RequiredLengthPerBeam As System.Windows.Forms.Label
    Friend WithEvents Cmb_RequiredLengthPerBeam As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_RequiredLengthPerBeam As System.Windows.Forms.TextBox
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel

    ''' <summary>
    ''' The WithEvents controls declared above have no initializer and stay Nothing until
    ''' InitializeComponent assigns them. Keep it the first statement so no control or handler is
    ''' used earlier.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This attribute makes the debugger step over this method, so breakpoints placed inside it are
    ''' not stopped on by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try only guarantees that the base call runs. An exception from components.Dispose is
        ' not caught here, so it still propagates to the caller once the Finally block has run.
        Try
            ' AndAlso short-circuits, so components is touched only on an explicit Dispose call
            ' and only when the designer created it. On the finalizer path (disposing False),
            ' other managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component that was added to it. Controls
                ' parented to the form are released separately, through the base Form's own
                ' Dispose.
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base Form still releases its window handle and controls
            ' even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
