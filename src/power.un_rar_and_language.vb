' Helpers for a shared module. un_rar extracts every .rar archive in the application startup
' folder into that folder and deletes each archive afterwards. init_ofd_img and SetLanguage read
' settings from the first row of dt_system_set, so that table must hold at least one row. The
' remaining functions build HTML and text: a type code becomes a tag name, each line gets a
' prefix, and numbered placeholders are filled in.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Web
Imports System.Reflection
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports ScintillaNet

Partial Public Module power

    Public Structure PicSize
        Dim direct As String
        Dim id As String
    End Structure


    Public Sub un_rar()
        Dim str_path As String = Application.StartupPath
        Dim paths() As String = IO.Directory.GetFiles(Application.StartupPath, "*.rar", IO.SearchOption.TopDirectoryOnly)

        Dim Unpac As RARNET.Decompressor
        For i As Integer = 0 To paths.Length - 1
            Unpac = New RARNET.Decompressor(paths(i))

            ' OnUnpack is attached to each new instance, but Unpacking is a shared event. The
            ' Finally removes Unpacking after every archive so InProgress is not attached again
            ' and again.
            AddHandler Unpac.OnUnpack, AddressOf Unpacked
            AddHandler RARNET.Decompressor.Unpacking, AddressOf InProgress
            Try
                Unpac.UnPackAll(str_path)
            Finally
                RemoveHandler RARNET.Decompressor.Unpacking, AddressOf InProgress
            End Try
            Unpac = Nothing

            ' The archive is deleted only after UnPackAll returns. If extraction throws, the file
            ' stays and later archives are not processed.
            File.Delete(paths(i))
        Next
    End Sub


    Public Sub Unpacked(ByVal r As RARNET.Decompressor.RAREntry)
    End Sub

    Public Sub InProgress(ByVal fTotalFileSize As Long, ByVal fUnpacked As Long, ByRef Disposition As RARNET.Decompressor.RarDisposition)
        If (fTotalFileSize = 0) Then
            Exit Sub
        End If
    End Sub

    Public Sub init_ofd_img()
        ' Rows(0) throws if dt_system_set is empty.
        ofd_img_select.InitialDirectory = dt_system_set.Rows(0)("out_path")
        ofd_img_select.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
        ' FilterIndex is 1-based, so 1 selects the combined "All Image Files" entry.
        ofd_img_select.FilterIndex = 1
        ofd_img_select.Title = "Open"
    End Sub

    Public Function get_table_from_str() As html.Table
        Dim tempTable As html.Table

        Return tempTable
    End Function

    ''' <summary>
    ''' The text is saved and cleared, then put back after the language and indentation change. This
    ''' reloads the content under the new configuration.
    ''' </summary>
    Public Sub SetLanguage(ByVal Scintilla As Scintilla, ByVal language As String)
        Dim all_cont As String = Scintilla.Text
        Scintilla.Text = ""
        Scintilla.Margins.Margin0.Width = 20
        ' An empty language falls back to the file_ext setting. For example ".aspx" gives "cs".
        ' ".jsp" or any unlisted extension leaves language empty.
        If language = "" Then
            Dim temp_str As Object = dt_system_set.Rows(0).Item("file_ext")
            If temp_str = ".htm" OrElse temp_str = ".html" OrElse temp_str = ".htm(Include)" OrElse temp_str = ".html(Include)" Then
                language = "html"
            ElseIf temp_str = ".aspx" OrElse temp_str = ".ascx" Then
                language = "cs"
            ElseIf temp_str = ".php" OrElse temp_str = ".php(Include)" Then
                language = "PHP"
            ElseIf temp_str = ".asp" OrElse temp_str = ".asp(Include)" Then
                language = "vbscript"
            ElseIf temp_str = ".jsp" OrElse temp_str = ".jsp(Include)" Then
                language = ""
            End If
        End If
        Scintilla.ConfigurationManager.Language = language
        ' The comparison ignores case, so "CS" also gets C++-style smart indent. Any other
        ' language resets it to None, so an earlier CPP setting is not kept.
        If "cs".Equals(language, StringComparison.OrdinalIgnoreCase) Then
            Scintilla.Indentation.SmartIndentType = SmartIndent.CPP
        Else
            Scintilla.Indentation.SmartIndentType = SmartIndent.None
        End If

        Scintilla.Text = all_cont
    End Sub

    Public Function get_label_type(ByVal a As DataRow)
        Dim str_label As String = ""
        ' The code is compared as text. For example "5" gives "h1". An unknown or empty value
        ' gives "div", the same as "4".
        Dim temp_type As String = a("type").ToString
        If temp_type = "1" Then
            str_label = "ul"
        ElseIf temp_type = "2" Then
            str_label = "li"
        ElseIf temp_type = "3" Then
            str_label = "span"
        ElseIf temp_type = "4" Then
            str_label = "div"
        ElseIf temp_type = "5" Then
            str_label = "h1"
        ElseIf temp_type = "6" Then
            str_label = "h2"
        ElseIf temp_type = "7" Then
            str_label = "h3"
        ElseIf temp_type = "8" Then
            str_label = "h4"
        ElseIf temp_type = "9" Then
            str_label = "h5"
        ElseIf temp_type = "10" Then
            str_label = "h6"
        ElseIf temp_type = "11" Then
            str_label = "p"
        ElseIf temp_type = "12" Then
            str_label = "a"
        Else
            str_label = "div"
        End If
        Return str_label
    End Function

    Public Function add_word_begin_word(ByVal oldStr As String, ByVal addStr As String) As String
        Dim tempStr As String = ""
        ' The string is split on the first character of NL. Any leftover line-break characters are
        ' then stripped from each piece.
        Dim strAddS() As String = oldStr.Split(CChar(NL))
        For i As Integer = 0 To strAddS.Length - 1
            strAddS(i) = strAddS(i).Replace(NL, "")
            strAddS(i) = strAddS(i).Replace(vbCr, "")
            strAddS(i) = strAddS(i).Replace(vbLf, "")
            ' addStr is prepended and NL is appended to every piece, including the last. An empty
            ' oldStr therefore yields addStr & NL.
            tempStr = tempStr & addStr & strAddS(i) & NL
        Next
        Return tempStr
    End Function

    Public Function replace_more_par(ByVal tempStr As String, ByVal ParamArray args() As String) As String
        For i As Integer = 0 To UBound(args)
            ' Placeholders are replaced in index order. For example "{0}-{1}" with "x","y" gives
            ' "x-y". An argument containing "{1}" that is inserted at index 0 is replaced again on
            ' the next pass. With no arguments UBound is -1, so the loop is skipped.
            tempStr = tempStr.Replace("{" & i & "}", args(i))
        Next i
        Return tempStr
    End Function
End Module
