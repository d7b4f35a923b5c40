/*
 * Drives VelriNor.Render through a real WebBrowser control and checks the returned page, the page
 * the browser shows, RenderComplete, redraws after later property changes, culture-proof numbers
 * and quotes, and the colour and JSON helpers.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Bunifu.DataViz.WinForms;
using Xunit;

// Runs under Mono and Xvfb with the stand-in browser engine (MONO_BROWSER_ENGINE=webkit).
public class VelriNorTests
{
    /// <summary>
    /// The column series mixes an int and a double y; the range series has a two-number array as
    /// its y.
    /// </summary>
    static Canvas TwoSeries()
    {
        DataPoint columns = new DataPoint(VelriNor._type.Bunifu_column);
        columns.addLabely("Jan", 10);
        columns.addLabely("Feb", 12.5);
        DataPoint range = new DataPoint(VelriNor._type.Bunifu_rangeArea);
        range.addLabely("Jan", VelriNor.toJSON_Array(new object[] { 3, 8 }));
        Canvas canvas = new Canvas();
        canvas.addData(columns);
        canvas.addData(range);
        return canvas;
    }

    static string ShownPage(VelriNor chart)
    {
        return chart.Controls.OfType<WebBrowser>().Single().DocumentText;
    }

    [Fact]
    public void RenderBuildsThePageAndReportsCompletion()
    {
        VelriNor chart = new VelriNor { Title = "Sales", BackColor = Color.FromArgb(1, 2, 3), Height = 240 };
        chart.AxisXGridColor = Color.FromArgb(10, 20, 30);
        chart.AxisYFontColor = Color.Orange;
        chart.AxisYGridThickness = 3;
        chart.colorSet.Add(Color.FromArgb(128, 255, 0, 0));
        int completed = 0;
        chart.RenderComplete += (sender, e) => completed++;

        string page = chart.Render(TwoSeries());

        // RenderComplete fires once, and the browser shows exactly the returned text.
        Assert.Equal(1, completed);
        Assert.Equal(page, ShownPage(chart));
        Assert.Contains("text: \"Sales\"", page);
        Assert.Contains("{type: \"column\", dataPoints: [{label: \"Jan\", y: 10},\n{label: \"Feb\", y: 12.5}]}", page);
        Assert.Contains("{type: \"rangeArea\", dataPoints: [{label: \"Jan\", y: [3,\n8]}]}", page);
        // Colours become rgb text without alpha: the 128 alpha on the colour-set red is dropped
        // too.
        Assert.Contains("gridColor: \"rgb(10, 20,30)\"", page);
        Assert.Contains("labelFontColor: \"rgb(255, 165,0)\"", page);
        Assert.Contains("gridThickness: 3", page);
        Assert.Contains("backgroundColor: \"rgb(1, 2,3)\"", page);
        // The back colour also appears in hex, 1, 2, 3 giving #010203, and Height 240 sets the
        // page height.
        Assert.Contains("background: #010203;", page);
        Assert.Contains("height: 240px;", page);
        // Any colour in colorSet makes the page register and select greenShades; with none it is
        // left out, as PropertiesSetAfterRenderRerender checks.
        Assert.Contains("colorSet: \"greenShades\"", page);
        Assert.Contains("CanvasJS.addColorSet('greenShades', [\"rgb(255,0,0)\"]", page);
        Assert.Contains("CanvasJS Chart - v3.15.22", page);
    }

    [Fact]
    public void RenderOfNothingGivesEmptyAndRaisesNothing()
    {
        VelriNor chart = new VelriNor();
        bool completed = false;
        chart.RenderComplete += (sender, e) => completed = true;

        // Null canvas: empty result, no event, and a later property change shows no page either.
        Assert.Equal("", chart.Render(null));
        chart.Title = "only refreshes";
        Assert.False(completed);
        Assert.Equal("", ShownPage(chart));
    }

    [Fact]
    public void PropertiesSetAfterRenderRerender()
    {
        VelriNor chart = new VelriNor();
        chart.Render(TwoSeries());
        Assert.Contains("theme: \"theme1\"", ShownPage(chart));
        Assert.DoesNotContain("colorSet: \"greenShades\"", ShownPage(chart));

        // Each property set after a render redraws from the kept canvas with no new Render call,
        // and the series survive it.
        chart.Theme = VelriNor._theme.theme3;
        Assert.Contains("theme: \"theme3\"", ShownPage(chart));
        chart.Title = "Renamed";
        Assert.Contains("text: \"Renamed\"", ShownPage(chart));
        chart.AxisXGridThickness = 4;
        Assert.Contains("gridThickness: 4", ShownPage(chart));
        Assert.Contains("{type: \"column\"", ShownPage(chart));
    }

    [Fact]
    public void QuotesAndDecimalCommasStayValidScript()
    {
        CultureInfo culture = Thread.CurrentThread.CurrentCulture;
        // German culture writes 1.5 as 1,5; the asserts want dots, so output must not follow the
        // thread culture. The finally restores it for the other tests.
        Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
        try
        {
            VelriNor chart = new VelriNor { Title = "Bob's \"best\"", AxisYGridThickness = 1.5m };
            DataPoint range = new DataPoint(VelriNor._type.Bunifu_rangeColumn);
            range.addLabely("O'Neil", VelriNor.toJSON_Array(new object[] { 2.5, 8 }));
            Canvas canvas = new Canvas();
            canvas.addData(range);

            string page = chart.Render(canvas);

            Assert.Contains("text: \"Bob\\u0027s \\\"best\\\"\"", page);
            Assert.Contains("gridThickness: 1.5,", page);
            Assert.Contains("{label: \"O\\u0027Neil\", y: [2.5,\n8]}", page);
        }
        finally
        {
            Thread.CurrentThread.CurrentCulture = culture;
        }
    }

    [Fact]
    public void FirstRenderWithoutADocumentYetGivesThePage()
    {
        // Mono's own engine, unlike the stand-in, has no Document before its first load.
        string engine = Environment.GetEnvironmentVariable("MONO_BROWSER_ENGINE");
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "mozilla");
        VelriNor chart;
        try
        {
            chart = new VelriNor();
        }
        finally
        {
            Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", engine);
        }

        Assert.Contains("{type: \"column\"", chart.Render(TwoSeries()));
    }

    [Fact]
    public void HelpersGiveWhatTheirCommentsState()
    {
        VelriNor chart = new VelriNor();
        Assert.Equal("FFA500", chart.colorToHex(Color.Orange));
        // Alpha is ignored: 7, 255, 165, 0 gives the same FFA500 as opaque orange.
        Assert.Equal("FFA500", chart.colorToHex(Color.FromArgb(7, 255, 165, 0)));
        Assert.Equal("[1,\n2]", VelriNor.toJSON_Array(new object[] { 1, 2 }));
        Assert.Equal("[]", VelriNor.toJSON_Array(new object[0]));
        // Items are joined by a comma and newline with no quoting added, so string items must
        // arrive already quoted; empty input gives [].
        Assert.Equal("[\"a\",\n3]", VelriNor.toJSON_Array(new List<string> { "\"a\"", "3" }));
        Assert.Equal("[]", VelriNor.toJSON_Array(new List<DataPoint>()));
    }
}
