' Stand-in for Microsoft.VisualBasic.Compatibility (the VB6 compatibility library), which this
' machine does not have: the DirListBox that Form1 places on the Synchronize tab and the VB6
' Format function that Get_TablePPC and Send_TablePPC call as VB6.Format.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' A list box that shows each folder from the root down to Path, then the subfolders of Path.
    ''' Setting Path to a folder that does not exist throws, as the VB6 control does.
    ''' </summary>
    Public Class DirListBox
        Inherits System.Windows.Forms.ListBox

        Private m_Path As String = ""

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal value As String)
                If Not System.IO.Directory.Exists(value) Then
                    Throw New System.IO.DirectoryNotFoundException("Path not found: " & value)
                End If
                m_Path = value
                Items.Clear()
                Dim parent As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(value)
                While parent IsNot Nothing
                    Items.Insert(0, parent.Name)
                    parent = parent.Parent
                End While
                For Each folder As String In System.IO.Directory.GetDirectories(value)
                    Items.Add(System.IO.Path.GetFileName(folder))
                Next
            End Set
        End Property
    End Class

    Public Module Support
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Microsoft.VisualBasic.Strings.Format(Expression, Style)
        End Function
    End Module

End Namespace
