''' <summary>
''' The helper classes other code calls, each for what it does.
''' </summary>
Public Class HelperTests

    <Fact>
    Public Sub FileSearcherEntersOnlyMatchingFolders()
        Dim dir As String = NewFolder()
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "keep"))
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "skip"))
        IO.File.WriteAllText(IO.Path.Combine(dir, "a.txt"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "b.log"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "keep", "c.txt"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "skip", "d.txt"), "")
        Dim searcher As New FileSearcher(New IO.DirectoryInfo(dir))
        searcher.Initialize(Nothing, "*.txt", "k*")
        Dim found = searcher.FoundFiles().Cast(Of String)().Select(Function(f) IO.Path.GetFileName(f)).ToArray()
        Assert.Equal({"a.txt", "c.txt"}, found)
        Assert.Equal({"a.txt", "c.txt"}, searcher.FileNames().Cast(Of String)())
        Assert.Throws(Of ArgumentException)(Sub() Call New FileSearcher().Initialize(Nothing, Nothing, Nothing))
    End Sub

    <Fact>
    Public Sub FileCollectorMatchesExtensionsInSubfolders()
        Dim dir As String = NewFolder()
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "sub"))
        IO.File.WriteAllText(IO.Path.Combine(dir, "a.MP3"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "sub", "b.mp3"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "c.txt"), "")
        Dim collector As New FileCollector
        collector.CollectFiles({".mp3"}, dir, False)
        Assert.Equal(2, collector.Matches.Count)
        Assert.Equal(1, collector.DirectoryCount)
    End Sub

    <Fact>
    Public Sub PatternFilterCompilesItsPatternAndRejectsABadOne()
        Dim filters As New PatternCollection({New PatternFilter("^\d+ ", True, False)})
        filters.Add(New PatternFilter())
        Assert.Matches(filters.GetAt(0).GetRegex(), "01 song")
        Assert.Equal("", filters.GetAt(1).GetPattern())
        Assert.Throws(Of ArgumentException)(Function() New PatternFilter("(", True, False))
    End Sub

    <Fact>
    Public Sub StateNotifierTellsOnlyChanges()
        Dim calls As New List(Of Boolean)
        Dim called As Boolean = False
        Dim notifier As New StateNotifier(Sub() called = True)
        notifier.AddStateChangedHandler(Sub(s, e) calls.Add(e.GetActive()))
        notifier.SetActive(True)
        notifier.SetActive(False)
        notifier.SetActive(False)
        notifier.InvokeCallback()
        Assert.Equal({False}, calls)
        Assert.True(called)
    End Sub

    <Fact>
    Public Sub OverlayFormatsItsFractionAsAPercent()
        Assert.Equal((12.34).ToString(), New Overlay(0.1234F, Color.Red, True).FormatOpacityPercent())
    End Sub

    <Fact>
    Public Sub ListViewItemSorterComparesTheColumnAndReverses()
        Dim x As New ListViewItem({"1", "b"})
        Dim y As New ListViewItem({"2", "a"})
        Assert.True(New ListViewItemSorter(1, SortOrder.Ascending).Compare(x, y) > 0)
        Assert.True(New ListViewItemSorter(1, SortOrder.Descending).Compare(x, y) < 0)
        Assert.True(New ListViewItemSorter(0, SortOrder.None).Compare(x, y) < 0)
    End Sub

    <Fact>
    Public Sub StringEncryptionRoundTripsAndAWrongKeyGivesNothing()
        Dim secret As String = StringEncryption.Encrypt("Ann|Lee", "key")
        Assert.NotEqual("Ann|Lee", secret)
        Assert.Equal("Ann|Lee", StringEncryption.Decrypt(secret, "key"))
        Assert.Equal("", StringEncryption.Decrypt(secret, "other"))
    End Sub

    <Fact>
    Public Sub RegistrySettingsWriteReadAndDelete()
        Dim settings As New RegistrySettings
        settings.SetRegistryPath("SOFTWARE\PowerFileRenamerTest")
        settings.SetValueName("Value")
        settings.SetDefaultValue("none")
        settings.SetCreateIfMissing(True)
        settings.Write("set")
        Assert.Equal("set", settings.Read())
        settings.Delete()
        Assert.Equal("none", settings.Read())
    End Sub

    <Fact>
    Public Sub FileHelpersSplitBackslashPaths()
        Dim path As String = "C:\music\rock\01 song.mp3"
        Assert.Equal("C:\music\rock", FileHelpers.GetParentFolder(path))
        Assert.Equal("01 song.mp3", FileHelpers.GetFileNameFromPath(path))
        Assert.Equal("", FileHelpers.GetFileNameFromPath("song.mp3"))
        Assert.Equal(4, FileHelpers.CountPathSegments(path))
        Assert.Equal("C:\music\", FileHelpers.TruncateAfterNthSeparator(path, 2))
        Assert.Equal("rock\01 song.mp3", FileHelpers.GetSuffixAfterNthFromEnd(path, 2))
        Assert.True(FileHelpers.IsImageExtension("C:\music\cover.JPG"))
        Assert.True(FileHelpers.IsImageExtension(".png"))
        Assert.False(FileHelpers.IsImageExtension(path))
    End Sub

    <Fact>
    Public Sub FormatSecondsAsTimeShowsHoursOnlyWhenSetAndParsesBack()
        Assert.Equal("01/02/05", FileHelpers.FormatSecondsAsTime(3725, "/"))
        Assert.Equal("01/05", FileHelpers.FormatSecondsAsTime(65, ""))
        Assert.Equal(3725, FileHelpers.ParseTimeToSeconds("01/02/05"))
        Assert.Equal(65, FileHelpers.ParseTimeToSeconds("01/05"))
        Assert.Equal("00:05", FileHelpers.FormatSecondsAsTime(5, ":"))
        Assert.Equal("00", FileHelpers.FormatSecondsAsTime(-1, ":"))
    End Sub

    <Fact>
    Public Sub FindColumnIndexByTagWarnsOfAMissingColumnAndAnEmptyListFindsNoItems()
        Using list As New ListView
            Assert.Equal(0, FileHelpers.FindAllListItems(list, "a", False, False).Count)
            list.Columns.Add(New ColumnHeader With {.Tag = "39329848"})
            Assert.Equal(0, FileHelpers.FindColumnIndexByTag(list, "39329848"))
            Dim seen = Answering(Sub() Assert.Equal(-1, FileHelpers.FindColumnIndexByTag(list, "x")), Sub(d) d.Close())
            Assert.Single(seen)
        End Using
    End Sub

    <Fact>
    Public Sub ResourceTextUsesTheHiddenBaseName()
        Assert.Equal("39350400", ResourceText.GetResourceManager().BaseName)
        ResourceText.SetResourceCulture(Globalization.CultureInfo.InvariantCulture)
        Assert.Same(Globalization.CultureInfo.InvariantCulture, ResourceText.GetResourceCulture())
    End Sub

    ''' <summary>
    ''' The Windows-only calls fail here and the callers' own error paths take them.
    ''' </summary>
    <Fact>
    Public Sub LocaleInfoFailsAndStartupFallsBack()
        Assert.ThrowsAny(Of Exception)(Function() LocaleInfo.GetDateSeparator())
        Dim seen = Answering(Sub() StartupModule.Main(), Sub(d) d.Close())
        Assert.Single(seen)
        Assert.StartsWith("MessageBoxForm:PowerFileRenamer|39349746", seen(0))
        Assert.Equal("39339037", AppConstants.DateSeparator)
    End Sub

End Class
