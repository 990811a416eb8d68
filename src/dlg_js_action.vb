''' <summary>
''' Builds the list of click actions that a caller keeps in the ListView assigned to action_click.
''' Each button opens its own prompts: the layer picker dlg_select_layer, an image file chooser
''' rooted at power.site_path, or a small data dialog. From the answers it appends one or more
''' ListView rows. Most rows go through add_item, which stores a value made of a numeric action code
''' followed by "₭"-separated arguments. A few handlers add bare text rows instead. Setting
''' DialogResult ends the modal dialog, so a single action is usually added per opening.
''' </summary>
Public Class dlg_js_action
    ''' <summary>
    ''' Supplied by the caller before the dialog is shown. Every handler that records an action
    ''' writes straight into this list, so it must not be Nothing by then.
    ''' </summary>
    Public action_click As ListView
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' On a form opened with ShowDialog, this is the value the caller receives as the result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub 添加弹出提示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 添加弹出提示.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Unlike add_item rows, this row is only text, so it carries no Tag and no value
            ' subitem for a reader that decodes action codes.
            action_click.Items.Add("弹出提示" & form_select_layer._select_cut)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub 隐藏层_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 隐藏层.Click

        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim cutids = form_select_layer._select_cut
            Dim arr() As String
            Dim arr_str As String
            ' The picker's _select_cut may hold several names joined by "|", possibly with a
            ' trailing separator. For example, "top|menu|" splits into "top", "menu" and "".
            arr = cutids.Split("|")
            arr_str = ""
            For i As Integer = 0 To arr.Length - 1
                ' Empty pieces, such as the one after a trailing "|", are skipped. So "top|menu|"
                ' yields exactly two rows, with values "10₭top" and "10₭menu".
                If arr(i) <> "" Then
                    add_item("Hide Slice " & arr(i), "10" & "₭" & arr(i))
                End If

            Next
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub 显示层_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示层.Click

        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim cutids = form_select_layer._select_cut
            Dim arr() As String
            Dim arr_str As String
            arr = cutids.Split("|")
            arr_str = ""
            For i As Integer = 0 To arr.Length - 1
                If arr(i) <> "" Then
                    ' Same splitting as the hide handler, but with action code 11. One row is
                    ' added for each non-empty name.
                    add_item("Display Slice " & arr(i), "11" & "₭" & arr(i))
                End If

            Next
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Central row builder. Text is the human-readable title, and Tag holds the machine value. The
    ''' value is also copied into the second column so the list can show it.
    ''' </summary>
    Private Sub add_item(ByVal title As String, ByVal value As String)
        Dim objnewitem As New ListViewItem
        objnewitem.Text = title
        ' The value format is "<code>₭<arg>[₭<arg>]". The code is a number such as 1, 10 or 20,
        ' and a value may also be just a code with no arguments ("5", "8", "9").
        objnewitem.Tag = value
        objnewitem.SubItems.Add(value)
        action_click.Items.Add(objnewitem)
    End Sub
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        ' An image path is needed to build a site-relative URL. With no site folder set, the user
        ' is sent to the settings form and no action is added in this click, even after settings
        ' are saved.
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim a As New systemSet()
            a.txt_site_path.Focus()
            a.ShowDialog()
            Exit Sub
        End If
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
        OpenFileDialog1.InitialDirectory = power.site_path
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Makes the chosen file site-relative and uses forward slashes. For example, site_path
            ' "C:\site" and file "C:\site\img\bg.png" give "img/bg.png", stored as "1₭img/bg.png".
            ' A file outside the site folder keeps its full path, with slashes flipped.
            Dim img_url As String = OpenFileDialog1.FileName.Replace(power.site_path & "\", "").Replace("\", "/")
            add_item("Change Selected Background to """ + img_url + """", "1" & "₭" & img_url)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim a As New systemSet()
            a.txt_site_path.Focus()
            a.ShowDialog()
            Exit Sub
        End If
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
        OpenFileDialog1.InitialDirectory = power.site_path
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Here only site_path itself is removed, without the trailing backslash. So
            ' "C:\site\img\a.png" becomes "/img/a.png", and the row value is "2₭/img/a.png".
            Dim img_url As String = OpenFileDialog1.FileName.Replace(power.site_path, "").Replace("\", "/")
            add_item("Change Selected Image to " + img_url, "2" & "₭" & img_url)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        ' This check only warns and returns. Unlike the other image handlers, it does not open the
        ' settings form.
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim form_select_layer As dlg_select_layer
        Dim layer_src As String = ""
        form_select_layer = New dlg_select_layer
        ' One picker instance is shown twice: first for the source layer, then, after the title
        ' changes, for the target layer.
        form_select_layer.Text = "Select Source Layer"
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
            layer_src = img_url
        End If
        form_select_layer.Text = "Select Target Layer"
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
            ' Code 13 takes two arguments in order, source then target. For example,
            ' "13₭left₭right".
            add_item("Use Selected Content """ + layer_src + """ to Change Target Content """ + img_url + """", "13" & "₭" & layer_src & "₭" & img_url)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim a As New systemSet()
            a.txt_site_path.Focus()
            a.ShowDialog()
            Exit Sub
        End If
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Removing every "|" joins a multi-name selection into one string. So "banner|"
            ' becomes "banner", while "a|b|" becomes "ab".
            Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
            add_item("Use Selected Image to Change Target Image """ + img_url + """", "3" & "₭" & img_url)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim a As New systemSet()
            a.txt_site_path.Focus()
            a.ShowDialog()
            Exit Sub
        End If
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The layer is chosen first and the file second. The row's value then lists the layer
            ' before the image path.
            Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
            OpenFileDialog1.InitialDirectory = power.site_path
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim img_url_src As String = OpenFileDialog1.FileName.Replace(power.site_path, "").Replace("\", "/")
                ' Code 6 holds the target layer and then the site-relative image. For example,
                ' "6₭banner₭/img/bg.png".
                add_item("Change Target Background """ + img_url + """ to """ + img_url_src + """", "6" & "₭" & img_url & "₭" & img_url_src)

            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
            ' Code 4 needs no site folder, because it only names a layer and no file path is
            ' built.
            add_item("Use Selected Image to Change Target Background """ + img_url + """", "4" & "₭" & img_url)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim a As New systemSet()
            a.txt_site_path.Focus()
            a.ShowDialog()
            Exit Sub
        End If
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
            OpenFileDialog1.InitialDirectory = power.site_path
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim img_url_src As String = OpenFileDialog1.FileName.Replace(power.site_path, "").Replace("\", "/")
                ' Code 7 follows the same argument order as code 6: the layer first, then the
                ' picked image path.
                add_item("Change Target Image """ + img_url + """ to """ + img_url_src + """", "7" & "₭" & img_url & "₭" & img_url_src)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        End If


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dlg_link As New dlg_link
            If dlg_link.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
                ' Reads the link settings from the text boxes of dlg_link after it closes with OK.
                ' Like the popup handler, this adds a text-only row with no Tag.
                action_click.Items.Add("改变" + img_url + "的链接为:" + dlg_link.data_link.Text + " 链接目标:" + dlg_link.data_link_target.Text + " 链接来源字段:" + dlg_link.link_field.Text + " 关联字段:" + dlg_link.template_item_field_id.Text)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dlg_text_data As New dlg_text_data
            If dlg_text_data.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
                ' The text is taken from dlg_text_data after it closes with OK. The row is stored
                ' as plain text without an action code.
                action_click.Items.Add("改变" + img_url + "的innerHTML为:" + dlg_text_data.template_item_field_title.Text)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' InputBox returns an empty string when the user cancels. The check below therefore adds
        ' nothing in that case, and the dialog stays open.
        Dim url As String = InputBox("Please enter the site URL!", "Tip")
        If url <> "" Then
            add_item("Set As Homepage, URL:" + url, "17" + "₭" + url)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim form_select_layer As New dlg_加入收藏
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Code 18 stores the URL and then the page name. Both are taken verbatim from
            ' dlg_加入收藏, including empty fields.
            add_item("Add to Favorites, URL:" + form_select_layer.url.Text + " PageName: " + form_select_layer.site_name.Text, "18" + "₭" + form_select_layer.url.Text + "₭" + form_select_layer.site_name.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim form_select_layer As New dlg_goto_url
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Code 19 stores the first text box of dlg_goto_url as the target and the second as
            ' the parameter, in that order.
            add_item("Go to URL:" + form_select_layer.TextBox1.Text + " Parameter:" + form_select_layer.TextBox2.Text, "19" + "₭" + form_select_layer.TextBox1.Text + "₭" + form_select_layer.TextBox2.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim cutids = form_select_layer._select_cut
            Dim arr() As String
            Dim arr_str As String
            arr = cutids.Split("|")
            arr_str = ""
            For i As Integer = 0 To arr.Length - 1
                If arr(i) <> "" Then
                    ' Splits and filters the same way as the hide and display handlers. Each
                    ' selected layer gets its own code 12 row.
                    add_item("Switch to Display or Hide Layer: " & arr(i), "12" & "₭" & arr(i))
                End If

            Next
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        ' Code 8 has no arguments, so the value is just "8" and the second column shows only the
        ' code.
        add_item("Restore image", "8")
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dlg_js_set_subject As New dlg_set_subject
            If dlg_js_set_subject.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim img_url As String = form_select_layer._select_cut.Replace("|", "")
                ' Collects five fields from dlg_set_subject into a single text row. No Tag is set,
                ' so no action code is attached.
                action_click.Items.Add("ajax改变" + img_url + "的innerHTML,数据表:" + dlg_js_set_subject.data_table.Text + "显示字段:" + dlg_js_set_subject.template_item_field_title.Text + "排序字段:" + dlg_js_set_subject.data_order_field.Text + "排序方式:" + dlg_js_set_subject.data_order_by.Text + "条件:" + dlg_js_set_subject.data_tj.Text)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Code 5 has no arguments and needs no layer or file choice.
        add_item("Empty Background", "5")
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The validation actions, codes 20 to 26, use the picker's _select_ids rather than
            ' _select_cut. The ids are stored as one argument, with no splitting or "|" removal.
            add_item("Null Validation", ("20" & "₭" & form_select_layer._select_ids))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            add_item("Date Validation", ("21" & "₭" & form_select_layer._select_ids))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            add_item("Numeric Validation", ("22" & "₭" & form_select_layer._select_ids))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            add_item("Email Validation", ("23" & "₭" & form_select_layer._select_ids))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The numbers are not in button order here. Button16 stores code 25, while Button15
            ' below stores code 24.
            add_item("Bank Account Validation", ("25" & "₭" & form_select_layer._select_ids))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            add_item("URL Validation", ("24" & "₭" & form_select_layer._select_ids))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim form_select_layer As New dlg_select_layer
        If form_select_layer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Code 26 closes the set of validation codes that this dialog emits.
            add_item("Checkbox Validation", ("26" & "₭" & form_select_layer._select_ids))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Closes the dialog as cancelled without adding a row. Rows added earlier in this session
        ' stay in the list.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Code 0 wraps whatever the editor holds, even empty text, so "0₭" is a possible value.
        ' The editor text appears in both the title and the value.
        add_item("Custom:" & TextEditorControl1.Text, "0" & "₭" & TextEditorControl1.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub SuperTooltip1_MarkupLinkClick(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.MarkupLinkClickEventArgs) Handles SuperTooltip1.MarkupLinkClick
        Try
            ' Passes the tooltip link to the shell, which opens it with the default handler. Any
            ' failure, such as an unknown scheme, is caught and reported in a message box.
            System.Diagnostics.Process.Start(e.HRef)
        Catch ex As Exception
            MessageBox.Show("Cannot open this link!")
        End Try

    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Code 9 has no arguments, so the stored value is just "9".
        add_item("Restore background", "9")
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub dlg_js_action_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
End Class
