' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not to be
' had here: only the two members that frmMain calls, doing their work with the Visual Basic run-time.
Namespace Global.Microsoft.VisualBasic.Compatibility

    Public Module VB6

        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Strings.Format(Expression, Style)
        End Function

        Public Function GetItemString(ByVal LB As System.Windows.Forms.ListBox, ByVal Index As Integer) As String
            Return LB.GetItemText(LB.Items(Index))
        End Function

    End Module

End Namespace
