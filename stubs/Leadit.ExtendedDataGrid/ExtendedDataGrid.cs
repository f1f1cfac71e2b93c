// Stand-in for the outside library Leadit.ExtendedDataGrid, which no registry serves: the members
// the program calls, written from its callers. It is C# because the ImageRequested event returns
// a value, which Visual Basic cannot declare.
using System.Drawing;
using System.Windows.Forms;

namespace Leadit.ExtendedDataGrid
{
    /// <summary>Base control of the program's buttonCol.</summary>
    public class ExtendedDataGridControl : UserControl
    {
    }

    public delegate Image ImageRequestedEventHandler(object sender, object cellValue, object currentRow);

    /// <summary>
    /// Read-only column that asks its ImageRequested handler for the picture of each cell it paints
    /// and draws it, ImageHeight high, centred in the cell; Nothing draws no picture.
    /// </summary>
    public class ExtendedDataGridImageColumn : DataGridColumnStyle
    {
        public event ImageRequestedEventHandler ImageRequested;

        public bool DrawText { get; set; } = true;

        public int ImageHeight { get; set; } = 16;

        protected override void Paint(Graphics g, Rectangle bounds, CurrencyManager source, int rowNum, Brush backBrush, Brush foreBrush, bool alignToRight)
        {
            g.FillRectangle(backBrush, bounds);
            object value = GetColumnValueAtRow(source, rowNum);
            Image image = ImageRequested?.Invoke(this, value, source.List[rowNum]);
            if (image != null)
            {
                int height = System.Math.Min(ImageHeight, bounds.Height);
                int width = image.Height > 0 ? image.Width * height / image.Height : height;
                g.DrawImage(image, bounds.X + (bounds.Width - width) / 2, bounds.Y + (bounds.Height - height) / 2, width, height);
            }
            if (DrawText)
            {
                string text = value == null || value == System.DBNull.Value ? NullText : value.ToString();
                g.DrawString(text, DataGridTableStyle.DataGrid.Font, foreBrush, bounds);
            }
        }

        protected override void Paint(Graphics g, Rectangle bounds, CurrencyManager source, int rowNum, bool alignToRight)
        {
            Paint(g, bounds, source, rowNum, SystemBrushes.Window, SystemBrushes.WindowText, alignToRight);
        }

        protected override void Paint(Graphics g, Rectangle bounds, CurrencyManager source, int rowNum)
        {
            Paint(g, bounds, source, rowNum, false);
        }

        protected override void Abort(int rowNum)
        {
        }

        protected override bool Commit(CurrencyManager dataSource, int rowNum)
        {
            return true;
        }

        protected override void Edit(CurrencyManager source, int rowNum, Rectangle bounds, bool readOnly, string displayText, bool cellIsVisible)
        {
        }

        protected override int GetMinimumHeight()
        {
            return ImageHeight;
        }

        protected override int GetPreferredHeight(Graphics g, object value)
        {
            return ImageHeight;
        }

        protected override Size GetPreferredSize(Graphics g, object value)
        {
            return new Size(Width, ImageHeight);
        }
    }
}
