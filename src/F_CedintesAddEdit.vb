''' <summary>
''' Acrescentar ou alterar uma cedência; aberto pelo RecordListForm.
''' </summary>
Public NotInheritable Class F_CedintesAddEdit

End Class
