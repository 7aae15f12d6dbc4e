''' <summary>
''' Six plain string properties that carry one rule, as passed to SaveAutoRules and
''' GetSearchedRules.
''' </summary>
Public Class ClsRuleModel
    Public Property RuleName As String
    Public Property RuleKeyword As String
    Public Property Operand As String
    Public Property RuleStatus As String
    Public Property RuleMessage As String
    Public Property RuleCate As String
End Class
