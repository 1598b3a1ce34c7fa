''' <summary>
''' One validation problem: its Description and its severity.
''' </summary>
Public Class ValidationIssue
#Region "Enums"
    ''' <summary>
    ''' Specifies the severity of the validation issues encountered.
    ''' </summary>
    Public Enum IssueSeverity
        ''' <summary>
        ''' A critical issue was encountered. Operation must be aborted as soon as possible.
        ''' </summary>
        CriticalIssue = 0
        ''' <summary>
        ''' A warning issue was encountered. You SHOULD NOT ignore this issue.
        ''' </summary>
        WarningIssue = 1
        ''' <summary>
        ''' A info issue is encountered. This is just for information: No need to worry.
        ''' </summary>
        InfoIssue = 2
    End Enum
#End Region

#Region "Fields"
    Private m_Description As String
    Private m_Severity As IssueSeverity
#End Region

#Region "Public Constructors"
    ''' <summary>
    ''' Issues built without an explicit severity are treated as CriticalIssue.
    ''' </summary>
    Public Sub New(ByVal IssueDescription As String)
        Me.New(IssueDescription, IssueSeverity.CriticalIssue)
    End Sub
    ''' <summary>
    ''' Severity is fixed here; unlike Description, this class offers no way to change it
    ''' afterwards.
    ''' </summary>
    Public Sub New(ByVal IssueDescription As String, ByVal Severity As IssueSeverity)
        m_Description = IssueDescription
        m_Severity = Severity
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Gets or sets a descriptive text explaining the validation issue encountered.
    ''' </summary>
    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal value As String)
            ' Description may be replaced after construction, for example to reword a message
            ' before it is shown.
            m_Description = value
        End Set
    End Property
#End Region

End Class
