using System;
using System.Collections.Generic;
using System.Globalization;

namespace Bunifu.DataViz.WinForms
{
    /// <summary>
    /// One series of one chart type, with its points.
    /// </summary>
    public class DataPoint
    {
        VelriNor._type _type;
        List<string> _points = new List<string>();

        public DataPoint(VelriNor._type type)
        {
            _type = type;
        }

        /// <summary>
        /// Adds a point: a label and its y, a number or, for the range and ohlc types, an array
        /// made with VelriNor.toJSON_Array(object[]).
        /// </summary>
        public void addLabely(string label, object y)
        {
            _points.Add($"{{label: '{VelriNor.toJSON_Text(label)}', y: {Convert.ToString(y, CultureInfo.InvariantCulture)}}}");
        }

        /// <summary>
        /// The series as the object text that VelriNor.toJSON_Array(List&lt;DataPoint&gt;) joins.
        /// </summary>
        public string GetDataPoint()
        {
            return $"{{type: '{_type.ToString().Replace("Bunifu_", "")}', dataPoints: {VelriNor.toJSON_Array(_points)}}}";
        }
    }
}
