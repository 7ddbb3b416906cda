// The DorvoTec stand-in's window: the quote's header values, the status bar, and buttons that
// raise DorvoTec's events.
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DorvoTecStandIn
{
    public class DorvoTecWindow : Form
    {
        public readonly Label StatusBar = new Label { Dock = DockStyle.Bottom, Height = 24, BorderStyle = BorderStyle.Fixed3D };
        private readonly ListView values = new ListView { Dock = DockStyle.Fill, View = View.Details, FullRowSelect = true };
        private readonly Button closeButton;
        private readonly Quote quote;

        public DorvoTecWindow(DorvoTecApplication application, Quote quote)
        {
            this.quote = quote;
            Text = "DorvoTec (stand-in)";
            StartPosition = FormStartPosition.Manual;
            Location = new Point(40, 610);
            Size = new Size(560, 400);
            values.Columns.Add("Header value", 180);
            values.Columns.Add("Quote", 170);
            values.Columns.Add("Saved", 170);
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 36 };
            AddButton(buttons, "Save quote", application.SaveQuote);
            AddButton(buttons, "Pick contact", application.PickContact);
            closeButton = AddButton(buttons, "Close quote", () => { quote.IsOpen = !quote.IsOpen; ShowQuote(); });
            AddButton(buttons, "Exit", application.Exit);
            Controls.Add(values);
            Controls.Add(buttons);
            Controls.Add(StatusBar);
            quote.Changed += ShowQuote;
            ShowQuote();
        }

        private static Button AddButton(Control panel, string text, System.Action click)
        {
            var button = new Button { Text = text, AutoSize = true };
            button.Click += (s, e) => click();
            panel.Controls.Add(button);
            return button;
        }

        private void ShowQuote()
        {
            closeButton.Text = quote.IsOpen ? "Close quote" : "Reopen quote";
            values.Items.Clear();
            foreach (var name in quote.Header.Keys.Union(quote.Saved.Keys).OrderBy(n => n))
            {
                values.Items.Add(new ListViewItem(new[] { name, ValueOf(quote.Header, name), ValueOf(quote.Saved, name) }));
            }
            values.Enabled = quote.IsOpen;
        }

        private static string ValueOf(System.Collections.Generic.IDictionary<string, object> header, string name)
        {
            return header.TryGetValue(name, out var value) ? System.Convert.ToString(value) : "";
        }
    }
}
