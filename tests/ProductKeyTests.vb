''' <summary>
''' Utilities.CheckProductKey refuses keys. Every key here is refused: the base key ran out on
''' 2000/01/31, and each variant breaks one more field of it. No valid key is written here.
''' </summary>
Public Class ProductKeyTests

    ''' <summary>Issued 2000/01/01 for 30 days; product, id and date fields agree with each other.</summary>
    Private Const ExpiredKey As String = "LP007456930873528612342390051686"

    <Theory>
    <InlineData(ExpiredKey)>
    <InlineData(ExpiredKey & "0")>
    <InlineData("LP008456930873528612342390051686")>
    <InlineData("LP007456930873538612342390051686")>
    <InlineData("LS007456930873528612342390051686")>
    <InlineData("LP007456930873528612342490051686")>
    <InlineData("LP007456930873428612342390051686")>
    <InlineData("LP007456930873528612342390051786")>
    <InlineData("")>
    Public Sub RefusesExpiredWrongAndMismatchedKeys(key As String)
        Assert.False(Utilities.CheckProductKey(key))
    End Sub

End Class
