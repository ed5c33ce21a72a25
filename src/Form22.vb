<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form22
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each check box reachable from any code in the same assembly, not only from this
    ''' form. WithEvents lets methods bind to its events through Handles clauses. Each such field is
    ''' Nothing until a CheckBox is assigned, so reading Checked before then throws
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents Chk5131 As CheckBox
    Friend WithEvents Chk5130 As CheckBox
    Friend WithEvents Chk5129 As CheckBox
    Friend WithEvents Chk5128 As CheckBox
    Friend WithEvents Chk5127 As CheckBox
    Friend WithEvents Chk5126 As CheckBox
    Friend WithEvents Chk5125 As CheckBox
    Friend WithEvents Chk5124 As CheckBox
    Friend WithEvents Chk5123 As CheckBox
    Friend WithEvents Chk5122 As CheckBox
    Friend WithEvents Chk5121 As CheckBox
    Friend WithEvents Chk5120 As CheckBox
    Friend WithEvents Chk5119 As CheckBox
    Friend WithEvents Chk5118 As CheckBox
    Friend WithEvents Chk5117 As CheckBox
    Friend WithEvents Chk5116 As CheckBox
    Friend WithEvents Chk5115 As CheckBox
    Friend WithEvents Chk5114 As CheckBox
    Friend WithEvents Chk5113 As CheckBox
    Friend WithEvents Chk5112 As CheckBox
    Friend WithEvents Chk5111 As CheckBox
    Friend WithEvents Chk5110 As CheckBox
    Friend WithEvents Chk5109 As CheckBox
    Friend WithEvents Chk5108 As CheckBox
    Friend WithEvents Chk5107 As CheckBox
    Friend WithEvents Chk5106 As CheckBox
    Friend WithEvents Chk5105 As CheckBox
    Friend WithEvents Chk5104 As CheckBox
    Friend WithEvents Chk5103 As CheckBox
    Friend WithEvents Chk5102 As CheckBox
    Friend WithEvents Chk5101 As CheckBox
    ''' <summary>
    ''' This run covers every number from 5131 down to 5066, sixty-six boxes declared in descending
    ''' order. Declaration order has no bearing on where a box appears or its tab position. Those
    ''' come from its Location and TabIndex properties.
    ''' </summary>
    Friend WithEvents Chk5100 As CheckBox
    Friend WithEvents Chk5099 As CheckBox
    Friend WithEvents Chk5098 As CheckBox
    Friend WithEvents Chk5097 As CheckBox
    Friend WithEvents Chk5096 As CheckBox
    Friend WithEvents Chk5095 As CheckBox
    Friend WithEvents Chk5094 As CheckBox
    Friend WithEvents Chk5093 As CheckBox
    Friend WithEvents Chk5092 As CheckBox
    Friend WithEvents Chk5091 As CheckBox
    Friend WithEvents Chk5090 As CheckBox
    Friend WithEvents Chk5089 As CheckBox
    Friend WithEvents Chk5088 As CheckBox
    Friend WithEvents Chk5087 As CheckBox
    Friend WithEvents Chk5086 As CheckBox
    Friend WithEvents Chk5085 As CheckBox
    Friend WithEvents Chk5084 As CheckBox
    Friend WithEvents Chk5083 As CheckBox
    Friend WithEvents Chk5082 As CheckBox
    Friend WithEvents Chk5081 As CheckBox
    Friend WithEvents Chk5080 As CheckBox
    Friend WithEvents Chk5079 As CheckBox
    Friend WithEvents Chk5078 As CheckBox
    Friend WithEvents Chk5077 As CheckBox
    Friend WithEvents Chk5076 As CheckBox
    Friend WithEvents Chk5075 As CheckBox
    Friend WithEvents Chk5074 As CheckBox
    Friend WithEvents Chk5073 As CheckBox
    Friend WithEvents Chk5072 As CheckBox
    Friend WithEvents Chk5071 As CheckBox
    Friend WithEvents Chk5070 As CheckBox
    Friend WithEvents Chk5069 As CheckBox
    Friend WithEvents Chk5068 As CheckBox
    Friend WithEvents Chk5067 As CheckBox
    Friend WithEvents Chk5066 As CheckBox
    ''' <summary>
    ''' The second group covers 5170 through 5181, twelve boxes declared out of numeric order. A
    ''' loop over consecutive numbers that runs from the first group into this one finds no field
    ''' for 5132 through 5169.
    ''' </summary>
    Friend WithEvents Chk5171 As CheckBox
    Friend WithEvents Chk5170 As CheckBox
    Friend WithEvents Chk5172 As CheckBox
    Friend WithEvents Chk5174 As CheckBox
    Friend WithEvents Chk5173 As CheckBox
    Friend WithEvents Chk5175 As CheckBox
    Friend WithEvents Chk5176 As CheckBox
    ''' <summary>
    ''' WithEvents turns the field into a property. Assigning a different CheckBox detaches
    ''' Handles-bound methods from the old box and attaches them to the new one. Assigning Nothing
    ''' leaves those methods attached to no box at all.
    ''' </summary>
    Friend WithEvents Chk5179 As CheckBox
    Friend WithEvents Chk5178 As CheckBox
    Friend WithEvents Chk5177 As CheckBox
    Friend WithEvents Chk5180 As CheckBox
    ''' <summary>
    ''' Looking a box up with Controls.Find or Controls(name) matches the control's Name property,
    ''' not this field name. A box whose Name was set to something else is not found under the
    ''' field's name.
    ''' </summary>
    Friend WithEvents Chk5181 As CheckBox

    ''' <summary>
    ''' This list is Nothing until something assigns it. Calling Add or reading Count before that
    ''' throws NullReferenceException.
    ''' </summary>
    Private MSGS_User As List(Of String)
    ''' <summary>
    ''' This field starts at 0, which is also the first valid row index. Until it is set, "no row
    ''' being edited" cannot be told apart from "editing row 0".
    ''' </summary>
    Private m_EditingRow As Integer
    ''' <summary>
    ''' This field starts at 0 until assigned, so any state test on it sees 0 before the first
    ''' assignment.
    ''' </summary>
    Private BTN_STAT As Integer

End Class
