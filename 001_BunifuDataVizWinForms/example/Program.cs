using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Bunifu.DataViz.WinForms;

// Shows a VelriNor with a column and a line series, rendered when the form loads.
static class Program
{
    [STAThread]
    static void Main()
    {
        Application.EnableVisualStyles();
        Form form = new Form { Text = "Chart example", ClientSize = new Size(640, 360) };
        VelriNor chart = new VelriNor { Dock = DockStyle.Fill, Title = "Sales by quarter" };
        chart.colorSet.Add(Color.SeaGreen);
        chart.colorSet.Add(Color.YellowGreen);
        form.Controls.Add(chart);

        form.Load += (sender, e) =>
        {
            DataPoint columns = new DataPoint(VelriNor._type.Bunifu_column);
            DataPoint line = new DataPoint(VelriNor._type.Bunifu_line);
            string[] labels = { "Q1", "Q2", "Q3", "Q4", "Q5" };
            int[] sales = { 12, 19, 7, 15, 22 };
            for (int i = 0; i < labels.Length; i++)
            {
                columns.addLabely(labels[i], sales[i]);
                line.addLabely(labels[i], sales[i] - 3);
            }
            Canvas canvas = new Canvas();
            canvas.addData(columns);
            canvas.addData(line);
            string page = chart.Render(canvas);
            // The stand-in browser engine draws nothing: the page is saved to be opened in a browser.
            File.WriteAllText("chart.html", page);
            Console.WriteLine("Rendered the chart page into " + Path.GetFullPath("chart.html"));
        };
        chart.RenderComplete += (sender, e) => Console.WriteLine("RenderComplete");
        Application.Run(form);
    }
}
