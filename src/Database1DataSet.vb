''' <summary>
''' The typed DataSet that the designer declares; the program keeps no tables in it.
''' </summary>
Partial Public Class Database1DataSet
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "Database1DataSet"
    End Sub
End Class
