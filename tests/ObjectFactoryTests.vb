Imports Xunit
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>


Public Class ObjectFactoryTests

    <Fact>
    Public Sub CreateObjectBuildsALoadedClassByNameWithConstructorArguments()
        Dim loObject As Object = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("mscorlib.dll", "System.Text.StringBuilder", New Object() {"abc", 10})
        Assert.IsType(Of System.Text.StringBuilder)(loObject)
        Assert.Equal("abc", loObject.ToString())
        ' An argument of Nothing is passed on to the constructor that takes it.
        Assert.Equal("abc", Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("mscorlib.dll", "System.Exception", New Object() {"abc", Nothing}).Message)
    End Sub

End Class
