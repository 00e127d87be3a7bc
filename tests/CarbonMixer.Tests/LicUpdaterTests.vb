Imports System.IO

Public Class LicUpdaterTests
    <Fact>
    Public Sub ExecStripsVersionsAndDuplicatesOnlyWhereAVersionWasFound()
        Dim root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim versioned As String = Path.Combine(root, "ProjA"), plain As String = Path.Combine(root, "ProjB")
        Dim solutionFolder As String = Path.Combine(root, "Folder"), nested As String = Path.Combine(solutionFolder, "ProjC")
        Directory.CreateDirectory(versioned)
        Directory.CreateDirectory(plain)
        Directory.CreateDirectory(nested)
        File.WriteAllText(Path.Combine(nested, "licenses.licx"), "A.B, A, Version=1.0" & vbCrLf)
        File.WriteAllText(Path.Combine(versioned, "licenses.licx"),
            "C1.Win.C1Chart.C1Chart, C1.Win.C1Chart.2, Version=2.0.20083.1, Culture=neutral" & vbCrLf & vbCrLf &
            "C1.Win.C1Chart.C1Chart, C1.Win.C1Chart.2" & vbCrLf & "C1.Win.C1Sizer.C1Sizer, C1.Win.C1Sizer.2, Version=2.1.1.1" & vbCrLf)
        Dim plainText As String = "A.B, A" & vbCrLf & vbCrLf & "A.B, A" & vbCrLf
        File.WriteAllText(Path.Combine(plain, "licenses.licx"), plainText)

        Dim host As Type = Reflection.Assembly.Load("C1LicUpdaterHost").GetType("Program")
        Using closer As New FormCloser()
            Dim result = host.GetMethod("Main", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).
                Invoke(Nothing, New Object() {New String() {versioned, plain, solutionFolder}})
            Assert.Equal(0, result)
            Assert.NotEmpty(closer.Closed)
        End Using
        Assert.Equal(New String() {"C1.Win.C1Chart.C1Chart, C1.Win.C1Chart.2", "C1.Win.C1Sizer.C1Sizer, C1.Win.C1Sizer.2"},
                     File.ReadAllLines(Path.Combine(versioned, "licenses.licx")))
        Assert.Equal(plainText, File.ReadAllText(Path.Combine(plain, "licenses.licx")))
        Assert.Equal(New String() {"A.B, A"}, File.ReadAllLines(Path.Combine(nested, "licenses.licx")))
    End Sub
End Class
