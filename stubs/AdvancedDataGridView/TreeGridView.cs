// Stand-in for the tree grid control library (AdvancedDataGridView) that 001_COMERCIAL calls:
// TreeGridView is a DataGridView whose rows are tree nodes. A node's row is in the grid while
// every node above it is expanded; expanding a node inserts its children's rows under it,
// collapsing removes them. The tree column draws each node indented by its level, with its
// expand box, the tree lines when ShowLines is set, and its image from the ImageList (or the
// column's DefaultNodeImage); a click on the box expands or collapses the node.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace AdvancedDataGridView
{
    public class TreeGridView : DataGridView
    {
        internal const int Sangria = 16;

        private readonly TreeGridNode raiz;
        private bool showLines = true;

        public TreeGridView()
        {
            raiz = new TreeGridNode(this);
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public TreeGridNodeCollection Nodes => raiz.Nodes;

        public ImageList ImageList { get; set; }

        [DefaultValue(true)]
        public bool ShowLines
        {
            get { return showLines; }
            set
            {
                showLines = value;
                Invalidate();
            }
        }

        // A click on a node's expand box, in the tree column, expands or collapses the node.
        protected override void OnCellMouseDown(DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex >= 0 && e.ColumnIndex >= 0 && Columns[e.ColumnIndex] is TreeGridColumn)
            {
                var nodo = Rows[e.RowIndex] as TreeGridNode;
                if (nodo != null && nodo.Nodes.Count > 0)
                {
                    int caja = (nodo.Level - 1) * Sangria;
                    if (e.X >= caja && e.X < caja + Sangria)
                    {
                        if (nodo.IsExpanded)
                            nodo.Collapse();
                        else
                            nodo.Expand();
                        return;
                    }
                }
            }
            base.OnCellMouseDown(e);
        }
    }

    public class TreeGridColumn : DataGridViewTextBoxColumn
    {
        public TreeGridColumn()
        {
            CellTemplate = new TreeGridCell();
        }

        public Image DefaultNodeImage { get; set; }

        public override object Clone()
        {
            var copia = (TreeGridColumn)base.Clone();
            copia.DefaultNodeImage = DefaultNodeImage;
            return copia;
        }
    }

    public class TreeGridCell : DataGridViewTextBoxCell
    {
        private TreeGridNode Nodo => OwningRow as TreeGridNode;

        private Image Imagen()
        {
            TreeGridNode nodo = Nodo;
            var grid = DataGridView as TreeGridView;
            if (nodo != null && grid?.ImageList != null && nodo.ImageIndex >= 0 && nodo.ImageIndex < grid.ImageList.Images.Count)
                return grid.ImageList.Images[nodo.ImageIndex];
            return (OwningColumn as TreeGridColumn)?.DefaultNodeImage;
        }

        // Room on the left for the indentation, the expand box and the image.
        private int Margen()
        {
            TreeGridNode nodo = Nodo;
            if (nodo == null)
                return 0;
            Image imagen = Imagen();
            return nodo.Level * TreeGridView.Sangria + (imagen == null ? 0 : imagen.Width + 2);
        }

        protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex,
            DataGridViewElementStates cellState, object value, object formattedValue, string errorText,
            DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
        {
            TreeGridNode nodo = Nodo;
            int margen = Margen();
            var estilo = new DataGridViewCellStyle(cellStyle);
            estilo.Padding = new Padding(cellStyle.Padding.Left + margen, cellStyle.Padding.Top, cellStyle.Padding.Right, cellStyle.Padding.Bottom);
            base.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, estilo, advancedBorderStyle, paintParts);
            if (nodo == null)
                return;

            int medio = cellBounds.Top + cellBounds.Height / 2;
            int caja = cellBounds.Left + (nodo.Level - 1) * TreeGridView.Sangria;
            var grid = DataGridView as TreeGridView;
            if (grid != null && grid.ShowLines)
            {
                using (var pluma = new Pen(SystemColors.ControlDark) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dot })
                {
                    int x = caja + TreeGridView.Sangria / 2;
                    graphics.DrawLine(pluma, x, cellBounds.Top, x, nodo.EsUltimo ? medio : cellBounds.Bottom);
                    graphics.DrawLine(pluma, x, medio, caja + TreeGridView.Sangria, medio);
                }
            }
            if (nodo.Nodes.Count > 0)
            {
                var cuadro = new Rectangle(caja + TreeGridView.Sangria / 2 - 4, medio - 4, 8, 8);
                graphics.FillRectangle(Brushes.White, cuadro);
                graphics.DrawRectangle(SystemPens.ControlDarkDark, cuadro);
                graphics.DrawLine(SystemPens.ControlText, cuadro.Left + 2, medio, cuadro.Right - 2, medio);
                if (!nodo.IsExpanded)
                    graphics.DrawLine(SystemPens.ControlText, cuadro.Left + cuadro.Width / 2, cuadro.Top + 2, cuadro.Left + cuadro.Width / 2, cuadro.Bottom - 2);
            }
            Image imagen = Imagen();
            if (imagen != null)
                graphics.DrawImage(imagen, caja + TreeGridView.Sangria, medio - imagen.Height / 2, imagen.Width, imagen.Height);
        }
    }
}
