using System.Collections.Generic;

namespace Bunifu.DataViz.WinForms
{
    /// <summary>
    /// The series that VelriNor.Render draws.
    /// </summary>
    public class Canvas
    {
        List<DataPoint> _data = new List<DataPoint>();

        public void addData(DataPoint data)
        {
            _data.Add(data);
        }

        /// <summary>
        /// The series as a JSON array, the value Render puts after "data:".
        /// </summary>
        public string getData()
        {
            return VelriNor.toJSON_Array(_data);
        }
    }
}
