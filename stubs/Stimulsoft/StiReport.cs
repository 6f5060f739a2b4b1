// Stands in for the Stimulsoft report engine (Stimulsoft.Report.StiReport, Components.StiPage/StiText)
// as 007_RP's cheque printing and cheque list call it. The template (cheque.mrt) is not here: a text the
// code asks for by name is added to the first page below the previous one; Show places the enabled texts
// with their fonts, and the registered data as tables, in a preview window that can print them.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using Stimulsoft.Report.Components;

namespace Stimulsoft.Report.Components
{
    public abstract class StiComponent
    {
        public string Name { get; set; }
        public bool Enabled { get; set; } = true;
    }

    public class StiWatermark { public bool Enabled { get; set; } = true; }

    public class StiPage : StiComponent
    {
        public StiWatermark Watermark { get; } = new StiWatermark();
        public List<StiComponent> Components { get; } = new List<StiComponent>();
    }

    public class StiText : StiComponent
    {
        public string Text { get; private set; } = "";
        public Font Font { get; set; } = new Font("Tahoma", 10);
        public PointF Location { get; set; }
        public void SetText(string text) => Text = text ?? "";
    }
}

namespace Stimulsoft.Report
{
    public class StiReport
    {
        public List<StiPage> Pages { get; } = new List<StiPage> { new StiPage { Name = "Page1" } };
        readonly List<KeyValuePair<string, object>> data = new List<KeyValuePair<string, object>>();
        string file = "";

        /// <summary>
        /// Only the path is recorded, and it is used as the window and print job title; the real
        /// StiReport.Load reads the template, which this stub never opens.
        /// </summary>
        public void Load(string path) => file = path;
        public void RegData(string name, object value) => data.Add(new KeyValuePair<string, object>(name, value));
        /// <summary>
        /// Empty here, whereas the real engine compiles the report before rendering it.
        /// </summary>
        public void Compile() { }

        public StiComponent GetComponentByName(string name)
        {
            foreach (var p in Pages)
            {
                if (p.Name == name) return p;
                var c = p.Components.FirstOrDefault(x => x.Name == name);
                if (c != null) return c;
            }
            // Where Stimulsoft returns null for a name it cannot find, this stub adds a new text
            // to the first page. The text goes at 20,20 when the page has no text yet; otherwise
            // it goes 4 units below the bottom of the last text's font height.
            var page = Pages[0];
            var last = page.Components.OfType<StiText>().LastOrDefault();
            var text = new StiText { Name = name, Location = last == null ? new PointF(20, 20) : new PointF(20, last.Location.Y + last.Font.GetHeight() + 4) };
            page.Components.Add(text);
            return text;
        }

        void DrawTexts(Graphics g, PointF origin)
        {
            foreach (var t in Pages[0].Components.OfType<StiText>().Where(t => t.Enabled))
                g.DrawString(t.Text, t.Font, Brushes.Black, origin.X + t.Location.X, origin.Y + t.Location.Y);
        }

        // Prints the texts on the first page, then the registered rows as lines, page after page.
        public void Print()
        {
            var lines = new List<string>();
            foreach (var table in data.Select(d => d.Value as DataTable ?? (d.Value as DataView)?.ToTable()).Where(t => t != null))
            {
                lines.Add(string.Join(" | ", table.Columns.Cast<DataColumn>().Select(c => c.ColumnName)));
                lines.AddRange(table.Rows.Cast<DataRow>().Select(r => string.Join(" | ", r.ItemArray)));
            }
            int next = 0, page = 0;
            using (var doc = new PrintDocument { DocumentName = file })
            using (var font = new Font("Tahoma", 9))
            {
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top;
                    if (page++ == 0)
                    {
                        DrawTexts(e.Graphics, e.MarginBounds.Location);
                        var texts = Pages[0].Components.OfType<StiText>().Where(t => t.Enabled).ToList();
                        if (texts.Any()) y += texts.Max(t => t.Location.Y + t.Font.GetHeight(e.Graphics));
                    }
                    for (; next < lines.Count && y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom; next++, y += font.GetHeight(e.Graphics))
                        e.Graphics.DrawString(lines[next], font, Brushes.Black, e.MarginBounds.Left, y);
                    e.HasMorePages = next < lines.Count;
                };
                doc.Print();
            }
        }

        public void Show()
        {
            var form = new Form { Text = file, Width = 900, Height = 600 };
            var page = new Panel { Dock = DockStyle.Fill, BackColor = Color.White, AutoScroll = true };
            foreach (var t in Pages[0].Components.OfType<StiText>().Where(t => t.Enabled))
                page.Controls.Add(new Label { Name = t.Name, Text = t.Text, Font = t.Font, AutoSize = true, Location = Point.Round(t.Location) });
            foreach (var d in data)
                page.Controls.Add(new DataGridView { Dock = DockStyle.Top, Height = 400, DataSource = d.Value, ReadOnly = true, AllowUserToAddRows = false });
            var print = new Button { Text = "چاپ", Dock = DockStyle.Top };
            print.Click += (s, e) => Print();
            form.Controls.Add(page);
            form.Controls.Add(print);
            form.Show();
        }

        // The template designer is not here: the report is shown as it stands.
        public void Design() => Show();
    }
}
