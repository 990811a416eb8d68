''' <summary>
''' One picture of the image lists in dlg_flash_filesource and dlg_flash_hd: the picture, a check
''' box that marks it (dlg_flash_hd keeps the file path in its Text) and its title (TextBox1), link
''' (TextBox2) and path (TextBox3). The dialogs fill, read and place it.
''' </summary>
Public Class uc_pic_list
End Class
