' Builds an HTML img tag whose id and src come from the row's "name" and "is_insert_pic_url"
' columns.
Partial Public Module cut

    Public Function create_img(ByVal dt As System.Data.DataTable, ByVal _space_level As String, ByVal a As System.Data.DataRow) As String
        Dim _img As String = ""

        ' Values are HTML-encoded so quotes stay inside the single-quoted attributes, and
        ' Convert.ToString turns DBNull into an empty string.
        _img &= "<img id='img_" & System.Net.WebUtility.HtmlEncode(Convert.ToString(a("name"))) & "' src='" & System.Net.WebUtility.HtmlEncode(Convert.ToString(a("is_insert_pic_url"))) & "' border='0'>"

        Return _img
    End Function

End Module
