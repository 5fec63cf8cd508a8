Imports NUnit.Framework

Public Class HarnessTests

    <Test>
    Public Sub EmptyFolderIsNotSetUp()
        AspNetHost.Run(Function()
                           Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "empty-" & Guid.NewGuid().ToString("N")))
                           Assert.AreEqual("The sql files have not been set up", New TableComparer().CheckTableStructure(folder.FullName))
                           Return Nothing
                       End Function)
    End Sub

End Class
