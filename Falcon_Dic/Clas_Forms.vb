''' <summary>
''' What one screen hands to another when it opens it.
''' </summary>
Public NotInheritable Class Clas_Forms

    ''' <summary>
    ''' The hand-over of a call: which list is asked for and the criterion of its owner.
    ''' </summary>
    Public Class Call_Forms

        '''<summary>Which call this is (1: the list filtered by Criterion_Owner)</summary>
        Public Property Id As Integer = 0

        '''<summary>SQL condition that the opened screen adds to its own query</summary>
        Public Property Criterion_Owner As String = String.Empty

    End Class

End Class
