Imports System.IO

Public Class TaskScreenTests
    <Fact>
    Public Sub TheShippedTaskListsNameTheirIconsAndLinks()
        For Each list In {"TasksCenter", "TasksRight", "TasksBottom"}
            Dim tasks = serialisationDefinitions.TaskScreenTask.LoadTasks(Path.Combine(FileManager.RESOURCES_PATH, "Tasks", list & ".xml"))
            Assert.NotEmpty(tasks)
            For Each task In tasks
                Assert.NotEqual("", task.Title)
                Assert.True(File.Exists(Path.Combine(FileManager.RESOURCES_PATH, "Tasks", task.IconPath)), task.IconPath)
                Assert.NotEqual("", task.LinkURL)
            Next
        Next
    End Sub
End Class
