' Declares Form1's SendTables2 button with WithEvents, so handlers can bind through Handles
' clauses.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents SendTables2 As System.Windows.Forms.Button
#End Region

End Class
