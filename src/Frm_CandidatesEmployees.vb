' Declares the fields of a Windows Forms form: the controls it shows and a few numbers and strings
' kept for the life of each form instance. Most controls come in sets of one TableLayoutPanel, one
' Label and one input, which is a TextBox, ComboBox or DateTimePicker. Many inputs, such as
' Txt_TashiraNo or Cmb_CaseStatus, have a second field with the same name plus a Find suffix, so
' the form carries two parallel sets of inputs. A separate panel with its own ComboBox and a
' ToolStrip of OK and Cancel buttons sits beside the Tb_ChangeCaseStatusSelected button. The
' remaining fields hold ids, positions and settings as plain values.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_CandidatesEmployees
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods anywhere in this partial class attach to these controls' events
    ''' through Handles clauses, and Friend keeps the controls reachable from other code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents Tlp_TashiraNo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_TashiraNo As System.Windows.Forms.Label
    Friend WithEvents Txt_TashiraNo As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_IdNo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_IdNo As System.Windows.Forms.Label
    Friend WithEvents Txt_IdNo As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_EVisaNo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_EVisaNo As System.Windows.Forms.Label
    Friend WithEvents Txt_EVisaNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A DateTimePicker's Value property is a DateTime and never Nothing, so reading these fields
    ''' always yields some date.
    ''' </summary>
    Friend WithEvents Tlp_OEPregDate As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Dt_OEPregDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Tlp_EntryDate As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Dt_EntryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' Whether a ComboBox accepts typed text outside its list depends on its DropDownStyle, so the
    ''' text read from it is not necessarily one of the listed items.
    ''' </summary>
    Friend WithEvents Tlp_TradeAppliedFor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Cmb_TradeAppliedFor As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_Embassy As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Embassy As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_Sponsor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_Sponsor As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Kafeel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_Kafeel As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_CaseStatus As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Cmb_CaseStatus As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' From here the inputs repeat the ones above under a Find suffix, with generic panel and label
    ''' names. Each one is its own control, so its value is independent of the matching input above.
    ''' </summary>
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Txt_CandidateNameFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Txt_CandidateCNICFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Txt_CandidatePassportNoFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Txt_TashiraNoFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Txt_IdNoFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Txt_EVisaNoFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Cmb_TradeAppliedForFind As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Cmb_EmbassyFind As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Txt_SponsorFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt_KafeelFind As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Cmb_CaseStatusFind As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Cmb_AgentsFind has no counterpart with a matching name among the inputs above.
    ''' </summary>
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Cmb_AgentsFind As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The menu items under this drop-down button, BankChalanToolStripMenuItem and
    ''' StatelifeInsuranceFormToolStripMenuItem, each raise their own Click event.
    ''' </summary>
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BankChalanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tlp_BankAccountNumber As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Txt_BankAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_BankAccountName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Txt_BankAccountName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This ToolStrip holds Tb_ChangeCaseStatusSelected, the separator and the
    ''' Lbl_TotalCandidatesFound label.
    ''' </summary>
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ChangeCaseStatusSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This panel groups its own label, ComboBox and a ToolStrip with OK and Cancel buttons, so the
    ''' case status change has a separate step to confirm or cancel apart from the main inputs.
    ''' </summary>
    Friend WithEvents Panel_ChangeCaseStatusSelected As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Tb_PanelChangeCaseStatusSelected As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ChangeCaseStatusSelectedCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ChangeCaseStatusSelectedOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmb_ChangeCaseStatusSelected As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' RadioButtons are mutually exclusive only when they share a parent container.
    ''' Rb_DirectPassenger and Rb_Agent form one choice only if they sit in the same container, and
    ''' the same holds for the Find pair.
    ''' </summary>
    Friend WithEvents Rb_DirectPassenger As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_Agent As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_DirectPassengerFind As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_AgentFind As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Txt_CandidatePlaceOfBirth As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Dt_CandidatePassportDateOfExpiry As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents StatelifeInsuranceFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripLabel only displays text, so any count shown here has to be written to its Text
    ''' property.
    ''' </summary>
    Friend WithEvents Lbl_TotalCandidatesFound As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both are TextBoxes, so any range typed into them arrives as strings and has to be converted
    ''' before numeric use.
    ''' </summary>
    Friend WithEvents Txt_ChargesTo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ChargesFrom As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level declares a Private field. RowPosition and the other Dim fields below are
    ''' visible only inside this class, across all its partial files. Long also allows positions
    ''' beyond the range of Integer.
    ''' </summary>
    Dim RowPosition As Long
    Dim RecordOwner_UserId As Integer
    ''' <summary>
    ''' Unlike the Dim fields, these Public fields can be set by other code before or after the form
    ''' is shown. NavigationBar_Visible is an Integer rather than a Boolean, so it can hold any
    ''' number and not just on or off.
    ''' </summary>
    Public NavigationBar_Visible As Integer
    Public StartupTab_Name As String
    Public ftpServer_address As String

    ''' <summary>
    ''' Each of these four Integer ids starts at 0 until code assigns it, because VB initializes
    ''' numeric fields to zero.
    ''' </summary>
    Dim Permission_VoucherTypeId As Integer
    Dim Agent_VoucherTypeId As Integer
    Dim Embassy_VoucherTypeId As Integer
    Dim CaseStatus_VoucherTypeId As Integer
    ''' <summary>
    ''' These two ids are Long, unlike the Integer ids above, and both start at 0.
    ''' </summary>
    Dim LedgerAccHead_CoaId As Long
    Dim Candidate_CoaId As Long

    ''' <summary>
    ''' Col and Row start at 0. As fields they keep their values between calls to this instance's
    ''' methods, unlike local variables.
    ''' </summary>
    Dim Col As Integer
    Dim Row As Integer

End Class
