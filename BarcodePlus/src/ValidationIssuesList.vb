''' <summary>
''' Represents a collection of validation issues.
''' </summary>
Public Class ValidationIssuesList
    Inherits System.Collections.Generic.List(Of ValidationIssue)

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Gets a value indicating whether the all of the rules were fulfilled for this collection of issues.
    ''' </summary>
    ''' <returns>True if all of the rules were satisfied and no issues are found, False otherwise.</returns>
    Public ReadOnly Property IsAllValid() As Boolean
        Get
            ' Any issue makes this False, whatever its severity, so even a single InfoIssue counts
            ' as not valid.
            Return (Count = 0)
        End Get
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Gets a string containing the description of all rules broken on this object.
    ''' </summary>
    ''' <returns>All the Broken Rules' Description.</returns>
    Public Function GetBrokenRulesText() As String
        ' With issues "A" and "B" this returns " - A" CrLf " - B" CrLf, ending with a line break.
        Return GetBrokenRulesText(" - ", vbCrLf)
    End Function
    ''' <summary>
    ''' Gets a string containing the description of all rules broken on this object.
    ''' </summary>
    ''' <param name="RuleStartText">A string that is prefixed to each Broken Rule description.</param>
    ''' <param name="RuleEndText">A string that is postfixed to each Broken Rule description.</param>
    ''' <returns>All the Broken Rules' Descriptions, taking the First and End Rule's Text</returns>
    Public Function GetBrokenRulesText(ByVal RuleStartText As String, ByVal RuleEndText As String) As String
        ' Every description is wrapped in the start and end text, so the result ends with
        ' RuleEndText; an empty list yields an empty string.
        Dim txt As New System.Text.StringBuilder
        For Each issue As ValidationIssue In Me
            txt.Append(RuleStartText)
            txt.Append(issue.Description)
            txt.Append(RuleEndText)
        Next
        Return txt.ToString
    End Function
#End Region
End Class
