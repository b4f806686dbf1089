''' <summary>
''' Checks the main window once it is shown: the menu bar is attached and has items, the player and
''' music list sit in their splitter panels, and there are exactly four main tabs.
''' </summary>
Public Class StartTests

    <Test>
    Public Sub MainWindowHoldsMenuPlayerListAndTabs()
        Dim f As frmgarvirio = Harness.Main
        Assert.That(f.MainMenuStrip Is f.SetMenuBar OrElse f.Controls.Contains(f.SetMenuBar))
        Assert.That(f.SetMenuBar.Items.Count, [Is].GreaterThan(0))
        Assert.That(f.SetMainSplitter.Panel2.Controls.Contains(f.AxWindowsMediaPlayer1))
        Assert.That(f.SetTreeSplitter.Panel2.Controls.Contains(f.SetMusicList))
        Assert.That(f.SetMainTabs.TabPages.Count, [Is].EqualTo(4))
        Assert.That(f.Visible)
    End Sub

End Class
