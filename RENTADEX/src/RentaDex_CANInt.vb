Partial Class RentaDex_CANInt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ContSend is a Windows Forms timer, so its Tick handler runs on the UI thread. A slow send
    ''' inside that handler freezes the window until it returns.
    ''' </summary>
    Friend WithEvents ContSend As System.Windows.Forms.Timer
    ''' <summary>
    ''' Its signature matches EventHandler, so it can be attached to HandleCreated or any other
    ''' EventHandler event. It has no Handles clause, so it runs only where AddHandler attaches it,
    ''' and its empty body then returns at once.
    ''' </summary>
    Private Sub Mask_dec_rx_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' These fields are Friend WithEvents, so handlers in other parts of this partial class can
    ''' attach through Handles clauses. Renaming or removing a field breaks those clauses at compile
    ''' time. Assigning a different control to a field moves its Handles handlers to the new
    ''' control.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Each field is Nothing until a control is assigned to it, so reading a member through it
    ''' before then throws NullReferenceException. A TabPage shows its controls only after it is
    ''' added to a TabControl's TabPages collection.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_freq As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing when nothing is chosen,
    ''' so code that reads Cmb_freq or Cmb_len must handle that case. Unless DropDownStyle is
    ''' DropDownList, Text can also hold a typed value that is not in Items.
    ''' </summary>
    Friend WithEvents Cmb_freq As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including assignments from code, so a handler
    ''' on Chb_timer or CheckBox1 also runs when the program sets the box itself.
    ''' </summary>
    Friend WithEvents Chb_timer As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TextChanged fires on each keystroke and on each Text assignment from code. A handler that
    ''' writes another TextBox's Text therefore triggers that box's handlers within the same call.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Click handlers on Btn_send and Btn_apply run on the UI thread, like ContSend's Tick.
    ''' PerformClick raises the same Click event from code.
    ''' </summary>
    Friend WithEvents Btn_send As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_len As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Mask_dec_tx As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Mask_hex_tx As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled or Visible on a GroupBox applies to every control in its Controls
    ''' collection, so one assignment can lock or hide a whole group.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_offsetB As System.Windows.Forms.TextBox
    Friend WithEvents Txt_offsetA As System.Windows.Forms.TextBox
    Friend WithEvents VBBcb As System.Windows.Forms.ComboBox
    Friend WithEvents VBAcb As System.Windows.Forms.ComboBox
    Friend WithEvents VBBlbl As System.Windows.Forms.Label
    Friend WithEvents VBAlbl As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents dispB As System.Windows.Forms.Label
    Friend WithEvents dispA As System.Windows.Forms.Label
    ''' <summary>
    ''' Msg_ID_stk is a GroupBox container, so the controls it holds are reached through its
    ''' Controls property.
    ''' </summary>
    Friend WithEvents Msg_ID_stk As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_dec As System.Windows.Forms.Label
    ''' <summary>
    ''' Mask_dec_rx_HandleCreated, above, takes the sender and EventArgs pair that this TextBox's
    ''' HandleCreated event passes, so it can be attached to this field's control.
    ''' </summary>
    Friend WithEvents Mask_dec_rx As System.Windows.Forms.TextBox
    Friend WithEvents Btn_apply As System.Windows.Forms.Button
    Friend WithEvents Lbl_hex As System.Windows.Forms.Label
    Friend WithEvents Mask_hex_rx As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_length As System.Windows.Forms.Label
End Class
