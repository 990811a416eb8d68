' Runs div and CSS generation as a one-shot job once the progress form loads, reporting through
' Label1 and ProgressBar1. Button1 aborts the job through the shared is_out_cancel flag. The tick
' handler builds the div content, then adds user-control Register directives and page metadata. It
' stores div and css in power.dt_div_css and optionally exports them to files.
Imports System.Windows.Forms
Public Class dlg_progress
    Public div_name As String
    Public treeview As TreeView

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The flag is only checked after create_div_css and on each loop pass, so the work stops
        ' at the next check rather than at once.
        is_out_cancel = True
        Me.Close()
    End Sub

    Private Sub dlg_progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting the work from a timer lets the form appear before the long-running tick handler
        ' runs.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes the tick run only once.
        Timer1.Enabled = False
        Dim i As Integer
        Dim result_datatable As DataTable

        result_datatable = power.GetDataTableFromDataTable(power.dt, "is_html_tab_item<>'1'", "")
        i = 0
        'get div content

        power.div_content = power.create_div_css(power.newImage, result_datatable, Label1, ProgressBar1, treeview)
        If is_out_cancel = True Then
            Exit Sub
        End If
        Dim uc As String = ""
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = result_datatable.Rows.Count

        For Each dr As DataRow In result_datatable.Rows
            ' DoEvents lets a Button1 click be processed mid-loop, so is_out_cancel can change
            ' here.
            Application.DoEvents()
            If is_out_cancel = True Then
                Exit Sub
            End If
            Label1.Text = "Generating " & dr("id").ToString
            ' The value is set before incrementing, so it ranges from 0 to Count-1 within the
            ' Maximum of Count.
            ProgressBar1.Value = i
            i = i + 1
            ' Rows without an include file still advance the progress bar but add no directive.
            If dr("include_file").ToString = "" Then Continue For
            ' Only .aspx and .ascx output gets Register directives; for any other extension uc
            ' stays empty and {uc_define} is removed.
            Select Case power.dt_system_set.Rows(0)("file_ext")
                Case ".aspx", ".ascx"
                    Dim str_include As String = dr("include_file").ToString
                    Dim str_tag_name As String = ""
                    Dim str_tag_prefix As String = ""
                    ' Example: inc/top.ascx becomes inc_top.ascx, giving tag name inc_top and
                    ' tagprefix uc_inc_top.
                    str_include = str_include.Replace("/", "_")
                    str_tag_name = str_include.Substring(0, str_include.IndexOf("."))
                    str_tag_prefix = str_include.Substring(str_include.IndexOf(".") + 1)
                    uc = uc + "<%@ Register src=""" + dr("include_file").ToString + """ tagname=""" + str_tag_name + """ tagprefix=""uc_" + str_tag_name + """ %>" + vbCrLf
            End Select
        Next

        power.div_content = power.div_content.Replace("{uc_define}", uc)

        power.div_content = power.div_content.Replace("{title}", power.dt_system_set.Rows(0)("title"))
        power.div_content = power.div_content.Replace("{keyword}", power.dt_system_set.Rows(0)("keyword"))
        power.div_content = power.div_content.Replace("{description}", power.dt_system_set.Rows(0)("description"))

        ' Results are kept in the first row of dt_div_css.
        power.dt_div_css.Rows(0)("div") = power.div_content
        power.dt_div_css.Rows(0)("css") = power.css


        If MessageBox.Show("DIV and CSS are generated successfully, do you want to export them to file?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = _
            DialogResult.Yes Then
            power.out_div(result_datatable, power.newImage, div_name, Label1, power.fb, ProgressBar1)
        End If
        Me.Close()


    End Sub


End Class
