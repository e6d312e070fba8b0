using System.IO;
using System.Threading;
using LaserData;
using Xunit;

public class LogControllerTests
{
    static string WaitForFile(LogController log, string path, string expected)
    {
        string data = "";
        for (int i = 0; i < 100 && data != expected; i++)
        {
            Thread.Sleep(50);
            log.ReadTextFromFile(path, out data);
        }
        return data;
    }

    [Fact]
    public void WritesInTheBackgroundAndAppendsUnlessReplacing()
    {
        string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "Logs");
        string path = Path.Combine(dir, "events.txt");
        var log = new LogController();

        log.WriteTextToFile(path, "first;", true);
        Assert.Equal("first;", WaitForFile(log, path, "first;"));
        log.WriteTextToFile(path, "second;", false);
        Assert.Equal("first;second;", WaitForFile(log, path, "first;second;"));
        log.WriteTextToFile(path, "new", true);
        Assert.Equal("new", WaitForFile(log, path, "new"));
        log.WriteTextToFile(path, "", false);
        Thread.Sleep(500);
        Assert.Equal("new", WaitForFile(log, path, "new"));
        Assert.Equal(0, log.getErrorCount());
    }

    [Fact]
    public void ReadingAMissingFileReportsFileNotFound()
    {
        string data;
        var result = new LogController().ReadTextFromFile(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()), out data);
        Assert.Equal(LogController.IOResult.FileNotFound, result.ioresult);
        Assert.Equal(string.Empty, data);
    }
}
