// Makes a chart with one series, shows what its converter lists with runtime selection off and
// on and which licence it runs under, and exports it as a PNG (the path given, or chart.png).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using DevExpress.XtraCharts;

public static class Program {
    public static void Main(string[] args) {
        ChartControl chart = new ChartControl { Size = new Size(480, 320) };
        chart.Titles.Add(new ChartTitle { Text = "Position for \"seo tools\"" });
        Series series = new Series("www.seotools.example", ViewType.Line);
        series.Points.Add(new SeriesPoint("01/12", 7.0));
        series.Points.Add(new SeriesPoint("08/12", 4.0));
        series.Points.Add(new SeriesPoint("15/12", 2.0));
        chart.Series.Add(series);
        ((XYDiagram)chart.Diagram).AxisY.Reverse = true;

        foreach (bool selection in new[] { false, true }) {
            chart.RuntimeSelection = selection;
            Console.WriteLine("RuntimeSelection " + selection + ":");
            foreach (PropertyDescriptor property in TypeDescriptor.GetConverter(chart).GetProperties(chart))
                if (property.Name.StartsWith("Runtime", StringComparison.Ordinal))
                    Console.WriteLine("  " + property.Name);
        }
        Console.WriteLine("Licence: " + LicenseManager.Validate(typeof(ChartControl), chart));
        string path = args.Length > 0 ? args[0] : "chart.png";
        chart.ExportToImage(path, ImageFormat.Png);
        Console.WriteLine("Exported " + path);
    }
}
