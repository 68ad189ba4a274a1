' Declares three private module-level strings; sColSpan is read-only and holds "3".
Partial Module modGSNavigation

#Region "Variables"
    Private sImageName As String = ""
    Private sStepTitle As String = ""

    Private ReadOnly sColSpan As String =
                "3"

#End Region
End Module
