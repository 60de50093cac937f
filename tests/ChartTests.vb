Imports System.Globalization
Imports System.IO
Imports System.Reflection

Public Class ChartTests

    <Fact>
    Public Sub GraphExportWritesEverySeriesInOrderAndAPictureOfEachChart()
        Using device As StandIn = Helpers.Device(), answers As New Dialogs("No")
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                ' The first poll charts a point at once; the next comes ~11 s later, so the test
                ' sets the time of the last point back and the poll loop charts the second.
                Assert.True(WaitFor(Function() form.ChartCurr.Series("Series1").Points.Count = 1))
                Assert.True(WaitFor(Function() form.OnOffSwitch1.Enabled))
                Press(form.OnOffSwitch1)
                Assert.True(WaitFor(Function() CStr(Field(form, "curr")) = "1.5"), "no current from the quad output")
                GetType(PPB.Form1).GetField("dchart", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, Date.MinValue)
                Assert.True(WaitFor(Function() form.ChartCurr.Series("Series1").Points.Count = 2))

                ' The folder is named by the minute, so keep clear of a minute boundary.
                Assert.True(WaitFor(Function() Date.Now.Second < 55, 7))
                Click(form, "ToolStripButton1_Click_1")
                Assert.Contains("Open directory?", answers.Texts.Single())

                Dim docs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Pegasus Astro", "PPB")
                Dim folder As String = Directory.GetDirectories(docs).Max()
                Assert.Equal({0, 1.5}, Ys(folder, "current"))
                Assert.Equal({21.5, 21.5, 9.1, 9.1}, Ys(folder, "temperature"))
                Assert.Equal({45.0, 45.0}, Ys(folder, "humidity"))
                Assert.Equal(2, Ys(folder, "voltage").Length)
                For Each chart In {("voltage", form.ChartVolt), ("current", form.ChartCurr), ("temperature", form.ChartTemp), ("humidity", form.ChartHum)}
                    Using image As New Bitmap(Path.Combine(folder, chart.Item1 & ".png"))
                        Assert.Equal(chart.Item2.Size, image.Size)
                    End Using
                Next
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    ''' <summary>The Y values of a CSV export's "x;y" lines, each x being the time it was charted.</summary>
    Private Shared Function Ys(folder As String, chart As String) As Double()
        Return File.ReadAllLines(Path.Combine(folder, chart & ".csv")).Where(Function(l) l <> "").Select(
            Function(l)
                Dim xy As String() = l.Split(";"c)
                Date.ParseExact(xy(0), "dd MMM HH:mm:ss", CultureInfo.InvariantCulture)
                Return Double.Parse(xy(1))
            End Function).ToArray()
    End Function

End Class
