' Stand-in for AxMSComDlg.AxCommonDialog, the Windows Forms wrapper of the Microsoft Common Dialog
' ActiveX control (CfgDialog on Form1). ActiveX does not run here and the program opens no dialog
' through it: a plain control with what the designer sets.
Namespace Global.AxMSComDlg

    Public Class AxCommonDialog
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private m_OcxState As System.Windows.Forms.AxHost.State

        ''' <summary>
        ''' The ActiveX control has no window at run time; shown, the stand-in would sit over the
        ''' tab headers of Form1 as a black square.
        ''' </summary>
        Public Sub New()
            Visible = False
        End Sub

        Public Property OcxState() As System.Windows.Forms.AxHost.State
            Get
                Return m_OcxState
            End Get
            Set(ByVal value As System.Windows.Forms.AxHost.State)
                m_OcxState = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
