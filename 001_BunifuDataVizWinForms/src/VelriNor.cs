/*
 * Turns a Canvas's data and this control's colour, axis and title settings into a chart script,
 * puts that script into an HTML template resource, and loads the page into the docked WebBrowser.
 * Setting most appearance properties calls Refresh, which renders the last Canvas given to Render
 * again. Before any non-null Canvas has been rendered, a refresh shows nothing new. The static
 * toJSON helpers turn arrays, data points and text into pieces of that script. When the page
 * finishes loading, RenderComplete is raised and the covering panel is hidden, which shows the
 * browser.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Text;
using System.Diagnostics;
using System.Globalization;



namespace Bunifu.DataViz.WinForms
{
    public partial class VelriNor : UserControl
    {

        

        /// <summary>
        /// Render writes the member's name into the script's theme setting exactly as it is
        /// spelled, for example theme1.
        /// </summary>
        public enum _theme
        {
            theme1,
            theme2,
            theme3
        }


        public enum _type
        {
            Bunifu_column,
            Bunifu_line,
            Bunifu_stepLine,
            Bunifu_spline,
            Bunifu_stepArea,
            Bunifu_area,
            Bunifu_splineArea,
            Bunifu_bar,
            Bunifu_pie,
            Bunifu_doughnut,
            Bunifu_bubble,
            Bunifu_scatter,
            Bunifu_stackedColumn,
            Bunifu_stackedColumn100,
            Bunifu_stackedArea,
            Bunifu_stackedArea100,
            Bunifu_stackedBar,
            Bunifu_stackedBar100,
            Bunifu_rangeColumn,
            Bunifu_rangeBar,
            Bunifu_rangeArea,
            Bunifu_rangeSplineArea,
            Bunifu_ohlc,
            Bunifu_candlestick
        }

         /// <summary>
         /// Starts as theme1, the enum's default value.
         /// </summary>
         _theme __theme;
        public _theme Theme
        {
            get { return __theme; }
            // Only redraws once Render has stored a Canvas in lastdata.
            set { __theme = value; Refresh(); }
        }



        Color _AxisXGridColor = Color.Gray;
        /// <summary>
        /// Like the other setters that call Refresh, each change reloads the whole page instead of
        /// updating the chart in place.
        /// </summary>
        public Color AxisXGridColor { get { return _AxisXGridColor; } set { _AxisXGridColor = value;Refresh(); }}


        Color _AxisXFontColor = Color.Gray;
        public Color AxisXFontColor { get { return _AxisXFontColor; } set { _AxisXFontColor = value; Refresh(); } }

        Color _AxisYFontColor = Color.Gray;
        public Color AxisYFontColor { get { return _AxisYFontColor; } set { _AxisYFontColor= value; Refresh(); } }


        Color _AxisYGridColor = Color.Gray;
        public Color AxisYGridColor { get { return _AxisYGridColor; } set { _AxisYGridColor = value; Refresh(); } }



        /// <summary>
        /// Written with the invariant culture, so 1.5 always appears as 1.5 in the script, never as
        /// 1,5.
        /// </summary>
        decimal _AxisXGridThickness = 1;
        public decimal AxisXGridThickness { get { return _AxisXGridThickness; } set { _AxisXGridThickness = value; Refresh(); } }


        decimal _AxisYGridThickness = 1;
        public decimal AxisYGridThickness { get { return _AxisYGridThickness; } set { _AxisYGridThickness = value; Refresh(); } }

        string _title = "";
        public string Title { get { return _title; } set { _title = value; Refresh(); } }

        bool _animationEnabled;
        /// <summary>
        /// No Refresh here, so a change only shows at the next Render or after another property
        /// changes.
        /// </summary>
        public bool animationEnabled { get { return _animationEnabled; } set { _animationEnabled = value; } }

        /// <summary>
        /// Only the R, G and B parts are used, so alpha is dropped. A non-empty list also adds the
        /// colorSet 'greenShades' setting to the script.
        /// </summary>
        public List<Color> colorSet = new List<Color>();

        /// <summary>
        /// Holds the last non-null Canvas passed to Render. Refresh uses it to redraw.
        /// </summary>
        Canvas lastdata = null;
        _type __type;

        public VelriNor()
        {
            InitializeComponent();
            // Uses this class's own DesignMode check on the process name, so the browser is hidden
            // inside the designer.
            webBrowser1.Visible = !DesignMode;
        }

        /// <summary>
        /// Red then Blue gives ["rgb(255,0,0)",\n"rgb(0,0,255)"] followed by a newline. An empty
        /// list gives [] and a newline. The result fills {colorset} in the template.
        /// </summary>
        private string getColorSet()
        {
            string def = "[";
            if (colorSet.Count > 0)
            {
                for (int i = 0; i < colorSet.Count; i++)
                {
                    def = def + $"\"rgb({colorSet[i].R},{colorSet[i].G},{colorSet[i].B})\"";
                    if (i < colorSet.Count - 1)
                    {
                        def += ",\n";
                    }
                }
            }

                def +="]\n";

            return def;

        }

        

        /// <summary>
        /// Returns the full HTML it loaded. A null Canvas returns an empty string, changes nothing
        /// and keeps lastdata as it was.
        /// </summary>
        public string Render(Canvas data)
        {

            if(data!=null)
            {
                lastdata = data;

                // In this verbatim interpolated string, doubled braces become literal braces. That
                // leaves {ttl} and {data} as plain text for the Replace calls below.
                string js = $@"{{
                                backgroundColor: 'rgb({this.BackColor.R}, {this.BackColor.G},{this.BackColor.B})',
                                animationEnabled: {_animationEnabled.ToString().ToLower()},
                                theme: '{__theme}',";
                        if(colorSet.Count>0)
                {
                    js += "colorSet: 'greenShades'," ;
                }
                                js+=$@"title: {{
				                    text: '{{ttl}}'
				                    }},
                                axisY:{{
                                        lineColor:  'rgb({AxisLineColor.R}, {AxisLineColor.G},{AxisLineColor.B})',
                                        gridThickness: {_AxisYGridThickness.ToString(CultureInfo.InvariantCulture)},
                                        gridColor: 'rgb({ _AxisYGridColor.R}, { _AxisYGridColor.G},{ _AxisYGridColor.B})',
                                        labelFontColor: 'rgb({ _AxisYFontColor.R}, { _AxisYFontColor.G},{ _AxisYFontColor.B})'
                                      }},
                                axisX:{{                                     
                                        lineColor:  'rgb({AxisLineColor.R}, {AxisLineColor.G},{AxisLineColor.B})',
                                        gridThickness: {_AxisXGridThickness.ToString(CultureInfo.InvariantCulture)},
                                        gridColor: 'rgb({_AxisXGridColor.R}, {_AxisXGridColor.G},{_AxisXGridColor.B})',
                                        labelFontColor:  'rgb({ _AxisXFontColor.R}, { _AxisXFontColor.G},{ _AxisXFontColor.B})'
                               }}
                                   ,
				                    data: {{data}}
			                    }}";
                // The escaped title goes between the quotes set up by text: '{ttl}'.
                js = js.Replace("{ttl}", toJSON_Text(Title));
                // The Canvas's data text is inserted without any escaping, so its single quotes
                // are also turned into double quotes by the next step.
                js = js.Replace("{data}", data.getData());
                // Runs after the title and data are inserted. Their own quotes were escaped by
                // toJSON_Text, so only the quotes of the script itself become double quotes.
                js = js.Replace("'", "\"");
                // The template must contain the {chart}, {bg}, {h} and {colorset} placeholders.
                // Any that are missing are simply left unfilled.
                string html = Properties.Resources.bunifujs.Replace("{chart}", js);
                // Six hex digits with no leading #, from colorToHex.
                html = html.Replace("{bg}", colorToHex(BackColor));
                html = html.Replace("{h}", Height.ToString());
                html = html.Replace("{colorset}", getColorSet());
                // The document loads asynchronously. Completion is reported through
                // webBrowser1_DocumentCompleted, not on return. Before the first load there may be
                // no Document yet; the page's body carries the background colour.
                webBrowser1.DocumentText = html;
                if (webBrowser1.Document != null)
                    webBrowser1.Document.BackColor = BackColor;
                return html;

            }
            return "";
        }

        Color _AxisLineColor = Color.LightGray;
        /// <summary>
        /// Unlike most setters, this one does not call Refresh.
        /// </summary>
        public Color AxisLineColor { get { return _AxisLineColor; } set { _AxisLineColor = value; } }
        /// <summary>
        /// Declared with the same name as Control.Refresh and not as an override. Calls made
        /// through a Control reference therefore run the base repaint and not this re-render.
        /// </summary>
        public void Refresh()
        {
            if(!DesignMode)
            Render(lastdata);
            return;

        }
        /// <summary>
        /// Color.FromArgb(255, 128, 0) gives FF8000. Alpha is ignored.
        /// </summary>
        public string colorToHex(Color myColor)
        {
            return myColor.R.ToString("X2") + myColor.G.ToString("X2") + myColor.B.ToString("X2");
        }

        /// <summary>
        /// Hides Component.DesignMode. It is true only when the current process is named devenv, so
        /// other designers count as run time.
        /// </summary>
        public bool DesignMode
        {
            get { return Process.GetCurrentProcess().ProcessName == "devenv"; }
        }


        /// <summary>
        /// Elements are joined as invariant-culture text with no quoting, so {1, 2.5} gives
        /// "[1,\n2.5]". Strings must already be JSON text. An empty array gives "[]".
        /// </summary>
        public static string toJSON_Array(object[] data)
        {
            string ret = "[";
            for(int i=0; i<data.Length;i++)
            {
                ret += Convert.ToString(data[i], CultureInfo.InvariantCulture);
                if (i < data.Length - 1)
                {
                    ret += ",\n";
                }
            }


            ret += "]";
            return ret;
        }


        /// <summary>
        /// Joins the text from each point's GetDataPoint with a comma and a newline. An empty list
        /// gives [].
        /// </summary>
        public static string toJSON_Array(List<DataPoint> data)
        {
            string ret = "[";
            for (int i = 0; i < data.Count; i++)
            {
                ret += data[i].GetDataPoint();
                if (i < data.Count - 1)
                {
                    ret += ",\n";
                }
            }


            ret += "]";
            return ret;
        }

        /// <summary>
        /// Text for inside a quoted string of the chart script: backslashes and double quotes are
        /// escaped, and single quotes are written \u0027 so that Render's turn of ' into " leaves them.
        /// </summary>
        internal static string toJSON_Text(string text)
        {
            return (text ?? "").Replace("\\", "\\\\").Replace("\"", "\\\"").Replace("'", "\\u0027");
        }

        /// <summary>
        /// Each string is inserted as it is, without quotes, so it must already be valid script
        /// text.
        /// </summary>
        public static string toJSON_Array(List<string> data)
        {
            string ret = "[";
            for (int i = 0; i < data.Count; i++)
            {
                ret += data[i];
                if (i < data.Count - 1)
                {
                    ret += ",\n";
                }
            }


            ret += "]";
            return ret;
        }


        private void VelriNor_Load(object sender, EventArgs e)
        {
          

  
        }

        private void VelriNor_Resize(object sender, EventArgs e)
        {
           
        }




        /// <summary>
        /// Raised once the browser finishes loading the page, not when Render returns.
        /// </summary>
        public event EventHandler RenderComplete;

        private void webBrowser1_DocumentCompleted(object sender, WebBrowserDocumentCompletedEventArgs e)
        {
            if (RenderComplete != null)
                RenderComplete(this, new EventArgs());

            // The panel, docked over the same area as the browser, covers it until the first load
            // finishes.
            panel1.Visible = false;
        }

        private void VelriNor_BackColorChanged(object sender, EventArgs e)
        {
            // Keeps the cover panel the same colour as the chart background, so the swap to the
            // loaded page does not flash another colour.
            panel1.BackColor = BackColor;
        }

        private void panel1_Paint(object sender, PaintEventArgs e)
        {

        }
    }
}
