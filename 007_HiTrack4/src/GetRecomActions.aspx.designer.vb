Partial Public Class GetRecomActions

    '''<summary>
    '''Web Form Designer Generated Placeholder.
    '''</summary>
    '''<remarks>
    '''To modify move field declaration from designer file to code-behind file.
    ''' </remarks>
    Private designerPlaceholderDeclaration As Object
End Class
