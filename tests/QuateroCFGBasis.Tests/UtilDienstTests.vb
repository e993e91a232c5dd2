' Checks two file helpers of UtilDienst: splitting a path at its last separator, and copying a
' folder tree where overwriting existing files depends on an argument. The copy test builds its
' own tree under a new GUID folder in the temp directory and deletes it in Finally.
Imports System.IO
Imports Quatero.Basis.IxmeTo
Imports Xunit

Public Class UtilDienstTests

    <Fact>
    Public Sub GetPathNameUndGetFileName_TrennenAmLetztenTrenner()
        Assert.Equal("C:\Daten\CFG\", UtilDienst.GetPathName("C:\Daten\CFG\FIBUK01.CFG"))
        Assert.Equal("FIBUK01.CFG", UtilDienst.GetFileName("C:\Daten\CFG\FIBUK01.CFG"))
        ' Both slash and backslash count as separators, and the split falls after the last one.
        Assert.Equal("/srv/a\b/", UtilDienst.GetPathName("/srv/a\b/c.txt"))
        ' With no separator, both the path part and the file part are empty.
        Assert.Equal("", UtilDienst.GetPathName("c.txt"))
        Assert.Equal("", UtilDienst.GetFileName("c.txt"))
    End Sub

    <Fact>
    Public Sub CopyAll_KopiertUnterordnerUndÜberschreibtNurAufWunsch()
        Dim root = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim src = Path.Combine(root, "src"), dest = Path.Combine(root, "dest")
        Directory.CreateDirectory(Path.Combine(src, "sub"))
        File.WriteAllText(Path.Combine(src, "a.txt"), "neu")
        File.WriteAllText(Path.Combine(src, "sub", "b.txt"), "b")
        Directory.CreateDirectory(dest)
        File.WriteAllText(Path.Combine(dest, "a.txt"), "alt")
        Try
            ' With overwrite off, the existing a.txt keeps its old text, while the missing sub
            ' folder and its file are still created.
            UtilDienst.CopyAll(src, dest, False, False)
            Assert.Equal("alt", File.ReadAllText(Path.Combine(dest, "a.txt")))
            Assert.Equal("b", File.ReadAllText(Path.Combine(dest, "sub", "b.txt")))

            ' With the default arguments the existing file is overwritten, and the source stays,
            ' so this is a copy and not a move.
            UtilDienst.CopyAll(src, dest)
            Assert.Equal("neu", File.ReadAllText(Path.Combine(dest, "a.txt")))
            Assert.True(File.Exists(Path.Combine(src, "a.txt")))
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

End Class
