' Saves settings when the form closes and repaints the menu background on every paint. On close,
' application settings are always saved, while Save_Settings runs only when column changes are
' detected, and any exception is reported rather than rethrown.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            save_app_settings()
            If Check_For_Column_Changes() = True Then
                Save_Settings()
            End If

        Catch ex As Exception
            ' Because the error is reported and not rethrown, and e.Cancel is never set, the form
            ' still closes.
            ReportErrors("Form1", "FormClosing", ex.Message)
        End Try
    End Sub
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim info As New MENUINFO(Me)

        'The fMask MUST be set to MIM_BACKGROUND
        info.fMask = MIM_BACKGROUND
        info.hbrBack = BarBrush

        'Explanation of the API: http://msdn.microsoft.com/library/default.asp?url=/library/en-us/winui/winui/windowsuserinterface/resources/menus/usingmenus.asp
        Call SetMenuInfo(Menu.Handle, info)
        ' DrawMenuBar redraws the window's menu bar so the new background shows at once.
        Call DrawMenuBar(Me.Handle)
    End Sub


    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            ' components is checked for Nothing before it is disposed.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If

        ' The base class is disposed whether Disposing is True or False.
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents CfgDialog As AxMSComDlg.AxCommonDialog
    Public WithEvents GetTables As System.Windows.Forms.Button
    Public WithEvents mnuFile As System.Windows.Forms.MenuItem
    Public WithEvents SendTables As System.Windows.Forms.Button
End Class
