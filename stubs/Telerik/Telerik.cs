// Stand-in for Telerik UI for WinForms, which no registry serves: only the types and members that
// FrmSMSReport and its designer use, built on Windows Forms controls. RadGridView is a
// DataGridView whose Rows.Add, like any control's, works only on the grid's own thread and raises
// CreateRow for each row.
using System;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public class RootRadElement
    {
        public Padding Padding { get; set; }
        public bool ApplyShapeToControl { get; set; }
    }
}

namespace Telerik.WinControls.UI
{
    public class RadForm : Form, System.ComponentModel.ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public string ThemeName { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RadButton : Button, System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class GridViewDataColumn : DataGridViewTextBoxColumn
    {
        /// <summary>
        /// These flags are only stored in this stub. In Telerik they govern whether the column can
        /// be filtered, grouped, hidden and reordered.
        /// </summary>
        public bool AllowFiltering { get; set; }
        public bool AllowGroup { get; set; }
        public bool AllowHide { get; set; }
        public bool AllowReorder { get; set; }
        public bool Multiline
        {
            get { return DefaultCellStyle.WrapMode == DataGridViewTriState.True; }
            set { DefaultCellStyle.WrapMode = value ? DataGridViewTriState.True : DataGridViewTriState.False; }
        }
    }

    public class GridViewTextBoxColumn : GridViewDataColumn { }

    public class GridViewRowInfo : DataGridViewRow
    {
        public int MinHeight { get { return MinimumHeight; } set { MinimumHeight = value; } }
    }

    public class GridViewCreateRowEventArgs : EventArgs
    {
        public GridViewCreateRowEventArgs(GridViewRowInfo rowInfo) { RowInfo = rowInfo; }
        public GridViewRowInfo RowInfo { get; }
    }

    public delegate void GridViewCreateRowEventHandler(object sender, GridViewCreateRowEventArgs e);

    public class GridPrintStyle
    {
        public Padding CellPadding { get; set; }
    }

    /// <summary>The grid's settings, kept on the DataGridView that shows it.</summary>
    public class GridViewTemplate : System.ComponentModel.ISupportInitialize
    {
        readonly DataGridView grid;
        internal GridViewTemplate(DataGridView grid) { this.grid = grid; }

        public DataGridViewColumnCollection Columns { get { return grid.Columns; } }
        public bool AllowAddNewRow { get { return grid.AllowUserToAddRows; } set { grid.AllowUserToAddRows = value; } }
        public bool AllowDeleteRow { get { return grid.AllowUserToDeleteRows; } set { grid.AllowUserToDeleteRows = value; } }
        public bool AllowColumnReorder { get { return grid.AllowUserToOrderColumns; } set { grid.AllowUserToOrderColumns = value; } }
        public bool AllowEditRow { get { return !grid.ReadOnly; } set { grid.ReadOnly = !value; } }
        public bool MultiSelect { get { return grid.MultiSelect; } set { grid.MultiSelect = value; } }
        public bool ShowRowHeaderColumn { get { return grid.RowHeadersVisible; } set { grid.RowHeadersVisible = value; } }
        /// <summary>
        /// These four are only stored and change nothing in this stub. In Telerik, turning them off
        /// disables the cell and column-header context menus, the column chooser and dragging
        /// columns to group.
        /// </summary>
        public bool AllowCellContextMenu { get; set; }
        public bool AllowColumnChooser { get; set; }
        public bool AllowColumnHeaderContextMenu { get; set; }
        public bool AllowDragToGroup { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class GridViewRowCollection
    {
        readonly RadGridView grid;
        internal GridViewRowCollection(RadGridView grid) { this.grid = grid; }

        /// <summary>Adds a row of the given cell values; called from another thread, it throws.</summary>
        public void Add(params object[] values)
        {
            if (grid.InvokeRequired)
                throw new InvalidOperationException("Cross-thread operation not valid: " + grid.Name + " accessed from a thread other than the one it was created on.");
            var row = new GridViewRowInfo();
            row.CreateCells(grid, values);
            grid.OnCreateRow(new GridViewCreateRowEventArgs(row));
            grid.BaseRows.Add(row);
        }
    }

    public class RadGridView : DataGridView
    {
        public RadGridView()
        {
            MasterTemplate = new GridViewTemplate(this);
            Rows = new GridViewRowCollection(this);
        }

        public GridViewTemplate MasterTemplate { get; }
        public new GridViewRowCollection Rows { get; }
        internal DataGridViewRowCollection BaseRows { get { return base.Rows; } }
        public GridPrintStyle PrintStyle { get; } = new GridPrintStyle();
        public RootRadElement RootElement { get; } = new RootRadElement();
        /// <summary>
        /// This is only stored: the stub draws no group panel, unlike Telerik, where true shows the
        /// panel above the grid.
        /// </summary>
        public bool ShowGroupPanel { get; set; }
        public bool AutoSizeRows
        {
            get { return AutoSizeRowsMode == DataGridViewAutoSizeRowsMode.AllCells; }
            set { AutoSizeRowsMode = value ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None; }
        }

        public event GridViewCreateRowEventHandler CreateRow;
        internal void OnCreateRow(GridViewCreateRowEventArgs e) { CreateRow?.Invoke(this, e); }
    }
}
