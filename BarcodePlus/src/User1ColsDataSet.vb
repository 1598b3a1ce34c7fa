''' <summary>
''' The second group's column layout, laid out as every group's is (table SFTable: PLUS, WIDTH,
''' REQUIRED, ID).
''' </summary>
Public Class User1ColsDataSet
    Inherits User2ColsDataSet
End Class
