Partial Public Class KnowledgePaksDataSet
End Class
