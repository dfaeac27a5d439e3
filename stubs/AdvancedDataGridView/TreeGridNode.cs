// Stand-in for the tree grid control library (AdvancedDataGridView): a node of a TreeGridView is
// one of its rows, with the nodes under it.
using System.Collections.Generic;
using System.Windows.Forms;

namespace AdvancedDataGridView
{
    public class TreeGridNode : DataGridViewRow
    {
        private readonly TreeGridView grid;
        private TreeGridNodeCollection nodos;
        private object[] valores;

        public TreeGridNode()
        {
        }

        // The hidden root of a grid, always expanded.
        internal TreeGridNode(TreeGridView grid)
        {
            this.grid = grid;
            IsExpanded = true;
        }

        internal TreeGridNode(TreeGridView grid, TreeGridNode padre, object[] valores)
        {
            this.grid = grid;
            Parent = padre;
            this.valores = valores;
        }

        public TreeGridNodeCollection Nodes => nodos ?? (nodos = new TreeGridNodeCollection(this));

        internal TreeGridView Grid => grid;

        internal TreeGridNode Parent { get; }

        internal bool EsRaiz => Parent == null;

        internal int Level => EsRaiz ? 0 : Parent.Level + 1;

        internal bool IsExpanded { get; private set; }

        public int ImageIndex { get; set; } = -1;

        internal bool EnGrid => EsRaiz || DataGridView != null;

        internal bool EsUltimo => !EsRaiz && Parent.Nodes.IndiceDe(this) == Parent.Nodes.Count - 1;

        /// <summary>
        /// In this stub Expand raises no expanding or expanded event on the grid and always returns
        /// true, unlike the library, where the grid raises those events and a handler can cancel
        /// the expansion.
        /// </summary>
        public bool Expand()
        {
            if (IsExpanded)
                return true;
            IsExpanded = true;
            if (EnGrid)
                foreach (TreeGridNode hijo in Nodes.Lista)
                    hijo.Mostrar();
            InvalidarCelda();
            return true;
        }

        public bool Collapse()
        {
            if (!IsExpanded)
                return true;
            foreach (TreeGridNode hijo in Nodes.Lista)
                if (hijo.EnGrid)
                    hijo.Ocultar();
            IsExpanded = false;
            InvalidarCelda();
            return true;
        }

        private void InvalidarCelda()
        {
            if (!EsRaiz && DataGridView != null)
                grid.InvalidateRow(Index);
        }

        // Inserts this node's row below its previous sibling's last shown row, then its children's.
        internal void Mostrar()
        {
            int i = Parent.Nodes.IndiceDe(this);
            int fila = i == 0 ? (Parent.EsRaiz ? 0 : Parent.Index + 1) : Parent.Nodes.Lista[i - 1].UltimaFila() + 1;
            if (valores != null)
            {
                CreateCells(grid);
                SetValues(valores);
                valores = null;
            }
            grid.Rows.Insert(fila, this);
            if (IsExpanded)
                foreach (TreeGridNode hijo in Nodes.Lista)
                    hijo.Mostrar();
        }

        internal void Ocultar()
        {
            foreach (TreeGridNode hijo in Nodes.Lista)
                if (hijo.EnGrid)
                    hijo.Ocultar();
            grid.Rows.Remove(this);
        }

        private int UltimaFila()
        {
            if (IsExpanded && Nodes.Count > 0)
                return Nodes.Lista[Nodes.Count - 1].UltimaFila();
            return Index;
        }
    }

    public class TreeGridNodeCollection
    {
        private readonly TreeGridNode dueno;

        internal TreeGridNodeCollection(TreeGridNode dueno)
        {
            this.dueno = dueno;
        }

        internal List<TreeGridNode> Lista { get; } = new List<TreeGridNode>();

        internal int Count => Lista.Count;

        internal int IndiceDe(TreeGridNode nodo)
        {
            return Lista.IndexOf(nodo);
        }

        // A new node with these cell values; its row is shown at once under an expanded node.
        public TreeGridNode Add(params object[] values)
        {
            var nodo = new TreeGridNode(dueno.Grid, dueno, values);
            Lista.Add(nodo);
            if (dueno.EnGrid && dueno.IsExpanded && dueno.Grid != null)
                nodo.Mostrar();
            return nodo;
        }

        public void RemoveAt(int index)
        {
            TreeGridNode nodo = Lista[index];
            if (nodo.EnGrid)
                nodo.Ocultar();
            Lista.RemoveAt(index);
        }

        public void Clear()
        {
            foreach (TreeGridNode nodo in Lista)
                if (nodo.EnGrid)
                    nodo.Ocultar();
            Lista.Clear();
        }
    }
}
