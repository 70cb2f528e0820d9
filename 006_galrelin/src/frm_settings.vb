' Declares, as one part of a partial class, the control fields of a settings form built on
' MetroFramework's MetroForm: panels, labels, text boxes, check and radio buttons, picture boxes,
' buttons, Metro combo boxes and account-picker controls from galrelin.helper. Nothing here
' creates or lays out the controls, so each field stays Nothing until another part of the class
' assigns it. Every field is Friend WithEvents, so any code in the assembly can reach the
' controls. Handles clauses in the class bind to whichever instance a field currently holds.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_settings
    Inherits MetroFramework.Forms.MetroForm
    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new control to one detaches its
    ''' Handles-based handlers from the old instance and attaches them to the new one, so a control
    ''' can be replaced at runtime without rewiring events by hand.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' In WinForms, radio buttons that share a container are mutually exclusive. Whether
    ''' RadioButton1 and RadioButton2 act as one group depends on the panel they are added to, not
    ''' on these declarations.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The account pickers are declared with the full galrelin.helper namespace.
    ''' </summary>
    Friend WithEvents CtlAccountPicker10 As galrelin.helper.ctlAccountPickerSmall
    ''' <summary>
    ''' The account picker numbers are not contiguous (1–4, 6–11, 13, 14, 23–25, 30). Code that
    ''' finds the pickers by building names from numbers has to skip the absent ones.
    ''' </summary>
    Friend WithEvents CtlAccountPicker9 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents CtlAccountPicker8 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents CtlAccountPicker7 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents CtlAccountPicker6 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CtlAccountPicker23 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents CtlAccountPicker25 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtlAccountPicker13 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CtlAccountPicker1 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CtlAccountPicker2 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CtlAccountPicker3 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CtlAccountPicker4 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button1 and Button3 are standard WinForms buttons, unlike the MetroFramework combo boxes
    ''' declared below, so each group follows its own control type's members and styling.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CtlAccountPicker14 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtlAccountPicker24 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' MetroComboBox derives from the WinForms ComboBox, so ComboBox1 to ComboBox4 offer the usual
    ''' Items, SelectedIndex and SelectedIndexChanged members.
    ''' </summary>
    Friend WithEvents ComboBox2 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents ComboBox1 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents ComboBox4 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents ComboBox3 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This line, the next one and the last field name Label and PictureBox without
    ''' System.Windows.Forms. Those short names resolve only through an imported namespace, so
    ''' removing that import breaks these three declarations.
    ''' </summary>
    Friend WithEvents Label15 As Label
    Friend WithEvents PictureBox25 As PictureBox
    ''' <summary>
    ''' helper resolves to galrelin.helper only because this class sits inside Namespace galrelin.
    ''' The field would no longer compile if the class moved out of that namespace.
    ''' </summary>
    Friend WithEvents CtlAccountPicker30 As helper.ctlAccountPickerSmall
    ''' <summary>
    ''' This helper reference and the fully qualified galrelin.helper one used above name the same
    ''' type, so every account picker on the form is interchangeable.
    ''' </summary>
    Friend WithEvents CtlAccountPicker11 As helper.ctlAccountPickerSmall
    Friend WithEvents Label16 As Label
End Class
