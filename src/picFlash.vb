Imports System.ComponentModel
Public Class picFlash
    Public is_swf_files As String
    Public is_swf_dataSettings As String
    Public ToolStripStatusLabel1 As ToolStripStatusLabel
    ''' <summary>
    ''' Runs only when power.flag_select is empty and power.flag_select_index is not a lone comma.
    ''' Whichever control changed, it writes all six values, so the stored properties always match
    ''' the whole panel. The field argument only names the change for each call and for the status
    ''' text.
    ''' </summary>
    Sub save_property(ByVal field As String)
        If power.flag_select = "" Then
            all._is_Save = False '是否保存，除非预览或保存，其他要恢复到状态2
            '更新属性
            If power.flag_select_index <> "," Then
                '更新属性
                power.save_property_item(field, "is_swf_switch_bg_color", is_swf_switch_bg_color)
                power.save_property_item(field, "is_swf_switch_color", is_swf_switch_color)
                power.save_property_item(field, "is_swf_switch_button_color", is_swf_switch_button_color)
                power.save_property_item(field, "is_swf_show_title", is_swf_show_title, False)
                power.save_property_item(field, "is_swf_files", is_swf_files)
                power.save_property_item(field, "is_swf_switch_content_type", is_swf_switch_content_type)

                repeater.put_operation() '必须放在最后，因为里面会判断是否保存的状态

                ' ToolStripStatusLabel1 is a public field that no code in this class sets. It must
                ' be assigned from outside before the first save, or this line fails on Nothing.
                ToolStripStatusLabel1.Text = "保存:" & field
            End If
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Every change handler returns without saving while power.property_ok is False, so control
    ''' updates made during that state are not written back as property edits.
    ''' </summary>
    Private Sub is_swf_show_title_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_swf_show_title.CheckedChanged
        If power.property_ok = False Then
            Exit Sub
        End If
        save_property("is_swf_show_title")
    End Sub

    Private Sub is_swf_switch_bg_color_ColorChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_swf_switch_bg_color.ColorChange
        If power.property_ok = False Then
            Exit Sub
        End If
        save_property("is_swf_switch_bg_color")
    End Sub

    Private Sub is_swf_switch_color_ColorChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_swf_switch_color.ColorChange
        If power.property_ok = False Then
            Exit Sub
        End If
        save_property("is_swf_switch_color")
    End Sub

    Private Sub is_swf_switch_button_color_ColorChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_swf_switch_button_color.ColorChange
        If power.property_ok = False Then
            Exit Sub
        End If
        save_property("is_swf_switch_button_color")

    End Sub

    Private Sub is_swf_files_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Acts only when the sender's ToString text ends with lowercase "textbox". In each test, =
        ' binds tighter than And, so each one reads as Control held and the given key.
        If sender.ToString.EndsWith("textbox") Then
            Dim sen As TextBox = sender
            If e.Control And e.KeyCode = Keys.C Then ' CTRL+C
                sen.Copy()
            End If
            If e.Control And e.KeyCode = Keys.X Then '剪切
                sen.Cut()
            End If
            If e.Control And e.KeyCode = Keys.V Then '粘贴
                sen.Paste()
            End If
        End If

    End Sub

    Private Sub is_swf_files_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub is_swf_switch_content_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_swf_switch_content_type.SelectedIndexChanged
        If power.property_ok = False Then
            Exit Sub
        End If
        ' Compares the displayed text, not the index, so renaming this item changes the branch
        ' taken. Either way the new choice is still saved below.
        If is_swf_switch_content_type.Text = "From Database" Then
            Button1.Visible = False
            MessageBox.Show("请在数据源和数据那里设置!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Button1.Visible = True
        End If
        save_property("is_swf_switch_content_type")
    End Sub

    ''' <summary>
    ''' Opens the file-source dialog on the panel that matches the content type, seeded with the
    ''' current file list. The Using block disposes the dialog on both OK and Cancel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Using dg As New dlg_flash_filesource

        ' Index 0 picks the file panel and index 1 the database panel. Any other index, including
        ' -1 with nothing selected, leaves the dialog on its default panel.
        If is_swf_switch_content_type.SelectedIndex = 0 Then '文件
            dg.set_panel(dg.Panel2)
        End If
        If is_swf_switch_content_type.SelectedIndex = 1 Then '数据库
            dg.set_panel(dg.Panel3)
        End If
        dg.filenames = is_swf_files
        ' Only OK copies the edited list back and saves it. Cancel leaves is_swf_files and the
        ' stored property unchanged.
        If dg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            is_swf_files = dg.filenames
            save_property("is_swf_files")
        End If
        End Using
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class

''' <summary>
''' Hosts a plain CheckBox as a ToolStrip item and re-raises its CheckedChanged from the host.
''' Listeners therefore subscribe to the strip item instead of the inner control.
''' </summary>
Public Class StatusStripCheckbox
    Inherits ToolStripControlHost

    Public Sub New()
        MyBase.New(New CheckBox())
    End Sub
    Public ReadOnly Property uc_CheckBox() As CheckBox
        Get
            Return DirectCast(Me.Control, CheckBox)
        End Get
    End Property

    ''' <summary>
    ''' The handler is attached through uc_CheckBox, which reads the same hosted control as c.
    ''' </summary>
    Protected Overrides Sub OnSubscribeControlEvents(ByVal c As Control)
        ' Call the base so the base events are connected
        MyBase.OnSubscribeControlEvents(c)
        ' Cast the control to a CheckBox
        Dim uc_CheckBoxControl As CheckBox = DirectCast(c, CheckBox)
        ' Add event handler 
        AddHandler uc_CheckBox.CheckedChanged, AddressOf Me.HandleCheckedChanged
    End Sub

    Public Event CheckedChanged As EventHandler
    ''' <summary>
    ''' Replaces the inner CheckBox with Me as sender, so handlers receive the ToolStrip item.
    ''' </summary>
    Private Sub HandleCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Raise the CheckedChanged event for the host control
        RaiseEvent CheckedChanged(Me, e)
    End Sub
End Class
''' <summary>
''' Hosts a uc_slider in a ToolStrip and forwards its ScroolChange event as ScroolChanged, with the
''' host item as sender.
''' </summary>
Public Class ToolStripUcSlider
    Inherits ToolStripControlHost

    Public Sub New()
        MyBase.New(New uc_slider)
    End Sub
    Public ReadOnly Property uc_sliderControl() As uc_slider
        Get
            Return DirectCast(Me.Control, uc_slider)
        End Get
    End Property
    Protected Overrides Sub OnSubscribeControlEvents(ByVal c As Control)
        ' Call the base so the base events are connected
        MyBase.OnSubscribeControlEvents(c)
        ' Cast the control to a uc_slider
        Dim uc_sliderOnject As uc_slider = DirectCast(c, uc_slider)
        ' Add event handler 
        AddHandler uc_sliderControl.ScroolChange, AddressOf Me.HandleDateChanged
    End Sub
    ''' <summary>
    ''' Removes the exact handler that OnSubscribeControlEvents attached, keeping the two overrides
    ''' paired. A detached slider then no longer raises ScroolChanged through this host.
    ''' </summary>
    Protected Overrides Sub OnUnsubscribeControlEvents(ByVal c As Control)
        ' Call the base method so the basic events are unsubscribed.
        MyBase.OnUnsubscribeControlEvents(c)
        ' Cast the control to a uc_slider control.
        Dim uc_sliderObject As uc_slider = DirectCast(c, uc_slider)
        ' Remove event handler 
        RemoveHandler uc_sliderObject.ScroolChange, AddressOf Me.HandleDateChanged
    End Sub

    Public Event ScroolChanged As EventHandler
    Private Sub HandleDateChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Raise the ScroolChanged event for the host control
        RaiseEvent ScroolChanged(Me, e)
    End Sub

End Class
