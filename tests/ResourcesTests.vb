Public Class ResourcesTests

    ' Every property of My.Resources reads its own entry of the embedded resources; a missing entry
    ' comes back as Nothing and a mistyped one fails the designer's cast.
    <Fact>
    Public Sub EveryResourceLoadsAsItsType()
        Dim props = GetType(Global.LabelPrintType12WithMember.My.Resources.Resources).GetProperties(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
        For Each p In props.Where(Function(x) x.Name <> "ResourceManager" AndAlso x.Name <> "Culture")
            Dim value = p.GetValue(Nothing)
            Assert.True(value IsNot Nothing AndAlso p.PropertyType.IsInstanceOfType(value), p.Name)
        Next
    End Sub

    ' frmHelp.HTML_Resize rebuilds style.css and contents.css from these templates by replacing the keys.
    <Fact>
    Public Sub HelpTemplatesHoldTheResizeKeys()
        For Each key In {"@@@@HEIGHT-880@@@@", "@@@@HEIGHT-775@@@@", "@@@@WIDTH-1050@@@@", "@@@@WIDTH-702@@@@", "@@@@WIDTH-700@@@@"}
            Assert.Contains(key, Global.LabelPrintType12WithMember.My.Resources.Resources.style_tmpl)
        Next
        For Each key In {"@@@@HEIGHT-725@@@@", "@@@@HEIGHT-685@@@@"}
            Assert.Contains(key, Global.LabelPrintType12WithMember.My.Resources.Resources.contents_tmpl)
        Next
    End Sub

End Class
