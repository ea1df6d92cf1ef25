' Stand-in for the FileListBox of the VB6 compatibility library, which can't be had here: a ListBox
' that, when Pattern is set, lists by name the files of the current folder that match it.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits System.Windows.Forms.ListBox

        Public WriteOnly Property Pattern() As String
            Set(ByVal value As String)
                Dim names() As String = System.IO.Directory.GetFiles(System.IO.Directory.GetCurrentDirectory(), value)
                For i As Integer = 0 To names.Length - 1
                    names(i) = System.IO.Path.GetFileName(names(i))
                Next
                System.Array.Sort(names)
                Items.Clear()
                Items.AddRange(names)
            End Set
        End Property
    End Class
End Namespace
