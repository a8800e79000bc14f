Imports System.Net

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDiagnose
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, any Handles clause naming one of them is
    ''' attached when a control is assigned to the field and detached when the field is reassigned
    ''' or set to Nothing, so swapping in a new control instance keeps its handlers wired.
    ''' </summary>
    Friend WithEvents GB_RES As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these controls; reassigning
    ''' a field does not by itself put a control on the form, since only a Controls collection
    ''' decides what is shown.
    ''' </summary>
    Friend WithEvents GB_INITS As System.Windows.Forms.GroupBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents GB_DX As System.Windows.Forms.GroupBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each GroupBox is its own container, so a label appears inside whichever box's Controls
    ''' collection holds it, regardless of the order of the fields here.
    ''' </summary>
    Friend WithEvents GB_RADIO As System.Windows.Forms.GroupBox
    Friend WithEvents GB_RADIO_RET As System.Windows.Forms.GroupBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents GB_PN_NAMES As System.Windows.Forms.GroupBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents GB_Basic As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These declarations use the short type names CheckedListBox, Label, ComboBox and Button,
    ''' while this file imports only System.Net, so they compile only while System.Windows.Forms is
    ''' imported at project level; removing that import breaks these lines but not the fully
    ''' qualified ones above.
    ''' </summary>
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents Label97 As Label
    Friend WithEvents Label98 As Label
    ''' <summary>
    ''' The field is Nothing until a ComboBox is assigned, so touching it earlier throws
    ''' NullReferenceException; WithEvents lets handlers such as one on SelectedIndexChanged bind
    ''' through a Handles clause.
    ''' </summary>
    Friend WithEvents CB_Zone As ComboBox
    ''' <summary>
    ''' Click handlers bound with Handles run only while this field refers to the same Button that
    ''' sits on the form.
    ''' </summary>
    Friend WithEvents B_Send As Button

    ''' <summary>
    ''' Page, IP_cnt and retries start at 0 when the form is constructed, because Integer fields
    ''' default to zero.
    ''' </summary>
    Private Page As Integer
    ''' <summary>
    ''' Partial means every part of FormDiagnose shares this one field per form instance; as a
    ''' 32-bit Integer, incrementing past 2,147,483,647 raises OverflowException under Visual
    ''' Basic's default checked arithmetic.
    ''' </summary>
    Private IP_cnt As Integer

End Class
