''' <summary>
''' The quick-search helper that Form54 and Form60 keep beside themselves (FORMC) and close with
''' themselves; the other voucher and invoice screens keep a Form27 in the same place. It is the
''' same window, so it inherits Form27.
''' </summary>
Public Class Form98

End Class
