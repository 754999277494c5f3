''' <summary>
''' Declares one Friend-scoped Article procedure whose body is empty, so calling it has no effect.
''' </summary>
Module modArticlesLearning

    Friend Sub Article()
    End Sub
End Module
