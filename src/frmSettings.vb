Imports ValtatiaExcellaDriver

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend WithEvents, so code anywhere in the assembly can reach it, and
    ''' any handler bound to the field with a Handles clause is moved to the new control whenever
    ''' the field is reassigned, or detached when it is set to Nothing.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' RadioButton1 and RadioButton2 turn each other off automatically only while AutoCheck is True
    ''' and they share a parent; with AutoCheck False, checking one leaves the other unchanged.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents UltraLabel15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as TextBox whatever its name says, so only TextBox members are reachable through this
    ''' field; RichTextBox4 to RichTextBox8 are typed the same way.
    ''' </summary>
    Friend WithEvents RichTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel16 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Button raises Click for a mouse click and also for Enter or Space while it has focus, so a
    ''' Click handler on any of these buttons runs for keyboard use as well.
    ''' </summary>
    Friend WithEvents UltraButton2 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel17 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A GroupBox only contains and labels controls, but moving a RadioButton into or out of one
    ''' changes which other radio buttons it excludes.
    ''' </summary>
    Friend WithEvents UltraGroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButton3 and RadioButton4 follow the same shared-parent rule as the other radio button
    ''' pairs here.
    ''' </summary>
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents UltraGroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraButton3 As System.Windows.Forms.Button
    Friend WithEvents UltraButton4 As System.Windows.Forms.Button
    Friend WithEvents UltraGroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraButton5 As System.Windows.Forms.Button
    Friend WithEvents UltraButton6 As System.Windows.Forms.Button
    Friend WithEvents UltraButton7 As System.Windows.Forms.Button
    Friend WithEvents UltraButton8 As System.Windows.Forms.Button
    Friend WithEvents UltraButton9 As System.Windows.Forms.Button
    Friend WithEvents UltraButton10 As System.Windows.Forms.Button
    Friend WithEvents UltraButton11 As System.Windows.Forms.Button
    Friend WithEvents UltraButton12 As System.Windows.Forms.Button
    Friend WithEvents UltraButton13 As System.Windows.Forms.Button
    Friend WithEvents UltraButton14 As System.Windows.Forms.Button
    Friend WithEvents UltraButton15 As System.Windows.Forms.Button
    Friend WithEvents UltraButton16 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked is True for both the Checked and Indeterminate states, so code that must tell them
    ''' apart has to read CheckState; this can only arise when ThreeState is enabled.
    ''' </summary>
    Friend WithEvents UltraCheckEditor8 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraGroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraCheckEditor9 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraCheckEditor10 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraCheckEditor11 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraCheckEditor12 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraGroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraButton17 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox input is limited only by MaxLength, which defaults to 32767 characters, so any
    ''' numeric or path meaning must be parsed and checked by whatever reads Text.
    ''' </summary>
    Friend WithEvents UltraTextEditor1 As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton18 As System.Windows.Forms.Button
    Friend WithEvents UltraButton19 As System.Windows.Forms.Button
    Friend WithEvents UltraGroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraButton20 As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndex is -1 whenever no item is selected, which is also the case after the user
    ''' types text that was not picked from the list.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents UltraCheckEditor13 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraLabel18 As System.Windows.Forms.Label
    Friend WithEvents UltraButton21 As System.Windows.Forms.Button
    Friend WithEvents UltraGroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents UltraLabel19 As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents UltraButton22 As System.Windows.Forms.Button
    Friend WithEvents UltraButton23 As System.Windows.Forms.Button
    Friend WithEvents UltraGroupBox13 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButton9 and RadioButton10 exclude each other only while they share a parent container.
    ''' </summary>
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents UltraButton24 As System.Windows.Forms.Button
    Friend WithEvents UltraButton25 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents UltraCheckEditor14 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraLabel20 As System.Windows.Forms.Label
    Friend WithEvents UltraLabel21 As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraTextEditor2 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel22 As System.Windows.Forms.Label
    Friend WithEvents UltraTextEditor3 As System.Windows.Forms.TextBox
    Friend WithEvents UltraTextEditor4 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel23 As System.Windows.Forms.Label
    Friend WithEvents UltraLabel24 As System.Windows.Forms.Label
    Friend WithEvents UltraCheckEditor15 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTextEditor5 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel25 As System.Windows.Forms.Label
    Friend WithEvents UltraCheckEditor16 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraCheckEditor17 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraGroupBox15 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButton11 to RadioButton13 form a group of three only if all have the same parent; then
    ''' at most one is checked, and none of these declarations checks any of them.
    ''' </summary>
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents UltraCheckEditor18 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraCheckEditor19 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraCheckEditor20 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTextEditor6 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel26 As System.Windows.Forms.Label
    Friend WithEvents UltraTextEditor7 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel27 As System.Windows.Forms.Label
    Friend WithEvents UltraCheckEditor21 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTextEditor8 As System.Windows.Forms.TextBox
    Friend WithEvents UltraLabel28 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage is one page of a TabControl; its controls keep their values while another page is
    ''' shown, so reading them does not depend on which tab is selected.
    ''' </summary>
    Friend WithEvents tpChequePrinting As System.Windows.Forms.TabPage
    Friend WithEvents gbChequePrintingFront As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Front and back text are held in separate TextBoxes, so each side is read and written on its
    ''' own and editing one never changes the other.
    ''' </summary>
    Friend WithEvents txtChequePrintingFrontText As System.Windows.Forms.TextBox
    Friend WithEvents lblChequePrintingFrontTextLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The image and cheque options are CheckBoxes, not radio buttons, so both, one or neither can
    ''' be checked at once on the front, and likewise on the back.
    ''' </summary>
    Friend WithEvents chkChequePrintingFrontImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkChequePrintingFrontCheque As System.Windows.Forms.CheckBox
    Friend WithEvents gbChequePrintingBack As System.Windows.Forms.GroupBox
    Friend WithEvents txtChequePrintingBackText As System.Windows.Forms.TextBox
    Friend WithEvents lblChequePrintingBackTextLabel As System.Windows.Forms.Label
    Friend WithEvents chkChequePrintingBackImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkChequePrintingBackCheque As System.Windows.Forms.CheckBox
    Friend WithEvents gbChequePrintingVariables As System.Windows.Forms.GroupBox
    Friend WithEvents lblChequePrintingDateFormatLabel As System.Windows.Forms.Label
    Friend WithEvents lblVariables As System.Windows.Forms.Label
    Friend WithEvents lblChequePrintingVariableListLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Unless DropDownStyle is DropDownList, a ComboBox accepts typed text. The value read from it
    ''' may then be empty or not one of its items. This applies to every ComboBox field here.
    ''' </summary>
    Friend WithEvents cmbChequePrintingDateFormat As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' If this text is passed to DateTime.ToString, a one-character string that is not a standard
    ''' specifier raises FormatException, while in longer strings unknown letters are copied as
    ''' literals.
    ''' </summary>
    Friend WithEvents cmbChequePrintingTimeFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblChequePrintingTimeFormatLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The ID card page carries its own path, file name and format controls, separate from those on
    ''' the cheque printing page.
    ''' </summary>
    Friend WithEvents tpIDCard As System.Windows.Forms.TabPage
    Friend WithEvents lblIDCardVariables As System.Windows.Forms.Label
    Friend WithEvents lblIDCardSavePathLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The save path arrives as free text, which may be empty or name a folder that does not exist.
    ''' </summary>
    Friend WithEvents txtIDCardSavePath As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TextBox does not block characters that Windows forbids in file names, such as a colon or
    ''' question mark; they only fail once a path built from them is used.
    ''' </summary>
    Friend WithEvents txtIDCardFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblIDCardFileNameLabel As System.Windows.Forms.Label
    Friend WithEvents gbIDCardFileSettings As System.Windows.Forms.GroupBox
    Friend WithEvents cmbIDCardTimeFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblIDCardTimeFormat As System.Windows.Forms.Label
    ''' <summary>
    ''' These date and time format ComboBoxes are distinct from the cheque printing ones, so the two
    ''' sections can hold different formats.
    ''' </summary>
    Friend WithEvents cmbIDCardDateFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblIDCardDateFormatLabel As System.Windows.Forms.Label
    Friend WithEvents lblIDCardFormatRef1 As System.Windows.Forms.Label
    Friend WithEvents lblIDCardFormatRefLabel As System.Windows.Forms.Label
    Friend WithEvents lblIDCardFormatRef2 As System.Windows.Forms.Label
    Friend WithEvents lblChequePrintingFormatRefLabel As System.Windows.Forms.Label
    Friend WithEvents lblChequePrintingFormatRef2 As System.Windows.Forms.Label
    Friend WithEvents lblChequePrintingFormatRef1 As System.Windows.Forms.Label
    Friend WithEvents tpConnection As System.Windows.Forms.TabPage
    Friend WithEvents gbConnectionType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These two exclude each other only if they share a parent container. If they are placed in
    ''' different parents, both or neither can end up checked.
    ''' </summary>
    Friend WithEvents rbConnectionTypeNetwork As System.Windows.Forms.RadioButton
    Friend WithEvents rbConnectionTypeUsb As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The host arrives as free text and may be empty, contain spaces, or name a machine that
    ''' cannot be resolved; the TextBox itself checks none of this.
    ''' </summary>
    Friend WithEvents txtConnectionHost As System.Windows.Forms.TextBox
    Friend WithEvents lblConnectionNetworkHost As System.Windows.Forms.Label
    Friend WithEvents butIDCardSavePathBrowse As System.Windows.Forms.Button
    ''' <summary>
    ''' Front and back fonts are chosen in separate ComboBoxes, so the two sides can use different
    ''' font names.
    ''' </summary>
    Friend WithEvents cmbChequePrintingBackFont As System.Windows.Forms.ComboBox
    Friend WithEvents lblChequePrintingBackFontLabel As System.Windows.Forms.Label
    Friend WithEvents cmbChequePrintingFrontFont As System.Windows.Forms.ComboBox
    Friend WithEvents lblChequePrintingFrontFontLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The timeout group holds only labels in these declarations; its grouping does not affect how
    ''' any value is read.
    ''' </summary>
    Friend WithEvents gbTimeout As System.Windows.Forms.GroupBox
    Friend WithEvents lblTimeoutMsLabel As System.Windows.Forms.Label
    Friend WithEvents lblTimeoutLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' These index fields have no initializer, so each reads 0 until code assigns it. Reading one
    ''' early gives 0, not an error, and 0 looks like any other stored value.
    ''' </summary>
    Private m_intCheqNoIndexInFormatString As Integer
    ''' <summary>
    ''' Integer is a signed 32-bit type, so these index fields can also hold negative values such as
    ''' -1, which String.IndexOf returns when nothing is found.
    ''' </summary>
    Private m_intBSBIndexInFormatString As Integer
    ''' <summary>
    ''' This is a separate field from the one above, so updating one never changes the other. Each
    ''' has to be assigned on its own.
    ''' </summary>
    Private m_intBSB2IndexInFormatString As Integer
    ''' <summary>
    ''' Nothing in this declaration links it to any control's text, so a stored index stays as it is
    ''' if the text it was taken from later changes.
    ''' </summary>
    Private m_intAccNoIndexInFormatString As Integer
    ''' <summary>
    ''' Starts as False, the default for a Boolean field, and keeps that value until code in this
    ''' class assigns it.
    ''' </summary>
    Private m_blnLoadFinished As Boolean

End Class
