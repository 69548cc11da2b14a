// Remplaçant de DevExpress.XtraGrid (DevExpress non servi) : GridControl montre sa DataSource dans une
// DataGridView selon sa vue (GridView) : les filtres de colonnes, le tri, le regroupement et les colonnes
// visibles s'appliquent ; CustomColumnDisplayText est levé pour chaque texte montré. Les membres de style
// (Appearance, Options*) ne font que garder leur valeur.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }

    public class GridControl : Control, ISupportInitialize
    {
        private object m_DataSource;
        private string m_str_DataMember = "";
        private BaseView m_MainView;
        private IBindingList m_ListeSuivie;
        private readonly DataGridView m_Grille = new DataGridView();

        public GridControl()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            m_Grille.Dock = DockStyle.Fill;
            // The grid is always read-only, with no adding or deleting of rows, whatever
            // OptionsBehavior, OptionsColumn or ColumnEdit say. DevExpress GridView lets cells be
            // edited in place when Editable is on.
            m_Grille.ReadOnly = true;
            m_Grille.AllowUserToAddRows = false;
            m_Grille.AllowUserToDeleteRows = false;
            m_Grille.RowHeadersVisible = false;
            m_Grille.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            m_Grille.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            m_Grille.BackgroundColor = SystemColors.Window;
            m_Grille.Click += (s, e) => { OnClick(e); m_MainView?.LeverClick(e); };
            m_Grille.DoubleClick += (s, e) => { OnDoubleClick(e); m_MainView?.LeverDoubleClick(e); };
            m_Grille.CellPainting += (s, e) => (m_MainView as ColumnView)?.PeindreGroupe(m_Grille, e);
            m_Grille.CurrentCellChanged += (s, e) => m_MainView?.GrilleLigneCourante(m_Grille.CurrentCell == null ? -1 : m_Grille.CurrentCell.RowIndex);
            Controls.Add(m_Grille);
        }

        /// <summary>La grille Windows Forms qui montre les lignes.</summary>
        public DataGridView Grille { get { return m_Grille; } }

        public object DataSource
        {
            get { return m_DataSource; }
            set { m_DataSource = value; SuivreListe(); Rafraichir(); }
        }
        public string DataMember
        {
            get { return m_str_DataMember; }
            set { m_str_DataMember = value ?? ""; SuivreListe(); Rafraichir(); }
        }
        public BaseView MainView
        {
            get { return m_MainView; }
            set { m_MainView = value; if (value != null) value.GridControl = this; Rafraichir(); }
        }
        public BaseView DefaultView { get { return m_MainView; } }
        public List<BaseView> ViewCollection { get; } = new ViewCollectionListe();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public object MenuManager { get; set; }
        /// <summary>
        /// UseEmbeddedNavigator is only stored and no navigator bar is shown, unlike DevExpress,
        /// which adds one under the grid.
        /// </summary>
        public bool UseEmbeddedNavigator { get; set; }
        public bool ShowOnlyPredefinedDetails { get; set; }

        /// <summary>Les lignes de la source (DataRowView pour une table).</summary>
        public IList ListeSource()
        {
            if (m_DataSource == null) return new object[0];
            return ListBindingHelper.GetList(m_DataSource, m_str_DataMember) as IList ?? new object[0];
        }

        private void SuivreListe()
        {
            if (m_ListeSuivie != null) m_ListeSuivie.ListChanged -= ListeModifiee;
            m_ListeSuivie = m_DataSource == null ? null : ListBindingHelper.GetList(m_DataSource, m_str_DataMember) as IBindingList;
            if (m_ListeSuivie != null) m_ListeSuivie.ListChanged += ListeModifiee;
        }
        private void ListeModifiee(object sender, ListChangedEventArgs e) { Rafraichir(); }

        public void RefreshDataSource() { Rafraichir(); }
        public void ForceInitialize() { Rafraichir(); }
        public void BeginInit() { }
        public void EndInit() { Rafraichir(); }

        /// <summary>Recalcule les lignes de la vue et les remontre.</summary>
        public void Rafraichir()
        {
            if (m_MainView != null) m_MainView.Invalider();
            if (m_MainView is ColumnView) ((ColumnView)m_MainView).Montrer(m_Grille);
        }

        private class ViewCollectionListe : List<BaseView>
        {
            public void AddRange(BaseView[] views) { base.AddRange(views); }
        }
    }
}

namespace DevExpress.XtraGrid.Blending
{
    public class AlphaStyleCollection : Dictionary<string, int>
    {
        public void AddReplace(string name, int alpha) { this[name] = alpha; }
    }

    public class XtraGridBlending : Component
    {
        /// <summary>
        /// AlphaStyles are only stored and nothing is blended into the grid's colours, unlike
        /// DevExpress XtraGridBlending.
        /// </summary>
        public AlphaStyleCollection AlphaStyles { get; } = new AlphaStyleCollection();
        public GridControl GridControl { get; set; }
        public bool Enabled { get; set; } = true;
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public enum ColumnFilterType { None, Value, Custom, AutoFilter }

    /// <summary>Filtre d'une colonne : la valeur à laquelle la cellule doit être égale.</summary>
    public class ColumnFilterInfo
    {
        public static readonly ColumnFilterInfo Empty = new ColumnFilterInfo();

        public ColumnFilterInfo() { Type = ColumnFilterType.None; FilterString = ""; }
        public ColumnFilterInfo(GridColumn column, object value)
        {
            Type = ColumnFilterType.Value;
            Value = value;
            FilterString = column == null ? "" : "[" + column.FieldName + "] = '" + Convert.ToString(value) + "'";
        }
        public ColumnFilterType Type { get; private set; }
        public object Value { get; private set; }
        public string FilterString { get; private set; }

        /// <summary>Vrai si la valeur de cellule passe le filtre.</summary>
        public bool Accepte(object valeurCellule)
        {
            if (Type != ColumnFilterType.Value) return true;
            if (valeurCellule == null || valeurCellule is DBNull) return Value == null || Value is DBNull;
            if (Equals(valeurCellule, Value)) return true;
            return string.Equals(Convert.ToString(valeurCellule), Convert.ToString(Value), StringComparison.Ordinal);
        }
    }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool AllowShowHide { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool FixedWidth { get; set; }
        public bool ShowCaption { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool ShowInExpressionEditor { get; set; } = true;
        public bool TabStop { get; set; } = true;
    }

    public class OptionsColumnFilter
    {
        public bool AllowFilter { get; set; } = true;
        public bool AllowAutoFilter { get; set; } = true;
    }

    public class GridColumn : Component
    {
        private ColumnFilterInfo m_FilterInfo = ColumnFilterInfo.Empty;
        private ColumnSortOrder m_SortOrder = ColumnSortOrder.None;
        private int m_int_SortIndex = -1;
        private int m_int_GroupIndex = -1;
        private int m_int_VisibleIndex = -1;

        public ColumnView View { get; internal set; }
        public string Name { get; set; }
        public string Caption { get; set; } = "";
        public string FieldName { get; set; } = "";
        public string FieldNameSortGroup { get; set; } = "";
        public RepositoryItem ColumnEdit { get; set; }
        public int Width { get; set; } = 75;
        public object Tag { get; set; }
        /// <summary>
        /// SortMode is only stored. Sorting always compares cell values (or FieldNameSortGroup for
        /// a grouped column), so DisplayText and Custom change nothing here. In DevExpress they
        /// sort by the shown text or raise a custom-sort event.
        /// </summary>
        public ColumnSortMode SortMode { get; set; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public int AbsoluteIndex { get { return View == null ? -1 : View.Columns.IndexOf(this); } }
        public string GetCaption() { return string.IsNullOrEmpty(Caption) ? FieldName : Caption; }

        public ColumnFilterInfo FilterInfo
        {
            get { return m_FilterInfo; }
            set { m_FilterInfo = value ?? ColumnFilterInfo.Empty; Changer(); }
        }

        public ColumnSortOrder SortOrder
        {
            get { return m_SortOrder; }
            set
            {
                m_SortOrder = value;
                if (value == ColumnSortOrder.None) m_int_SortIndex = -1;
                else if (m_int_SortIndex < 0) m_int_SortIndex = View == null ? 0 : View.Columns.Count(c => c != this && c.SortIndex >= 0);
                Changer();
            }
        }

        public int SortIndex
        {
            get { return m_int_SortIndex; }
            set
            {
                m_int_SortIndex = value;
                if (value < 0) m_SortOrder = ColumnSortOrder.None;
                else if (m_SortOrder == ColumnSortOrder.None) m_SortOrder = ColumnSortOrder.Ascending;
                Changer();
            }
        }

        public int GroupIndex
        {
            get { return m_int_GroupIndex; }
            set
            {
                m_int_GroupIndex = value;
                if (value >= 0 && m_SortOrder == ColumnSortOrder.None) m_SortOrder = ColumnSortOrder.Ascending;
                Changer();
            }
        }

        public bool Visible
        {
            get { return m_int_VisibleIndex >= 0; }
            set
            {
                if (value == Visible) return;
                m_int_VisibleIndex = value ? (View == null ? 0 : View.Columns.Count(c => c != this && c.Visible)) : -1;
                Changer();
            }
        }

        public int VisibleIndex
        {
            get { return m_int_VisibleIndex; }
            set { m_int_VisibleIndex = value < 0 ? -1 : value; Changer(); }
        }

        private void Changer() { View?.ColonneChangee(); }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; private set; }
        public ColumnSortOrder SortOrder { get; private set; }
    }

    public class GridColumnSortInfoCollection : List<GridColumnSortInfo>
    {
        private readonly ColumnView m_View;
        public GridColumnSortInfoCollection(ColumnView view) { m_View = view; }

        /// <summary>Pose le tri des colonnes ; les GroupCount premières sont regroupées.</summary>
        public void AddRange(GridColumnSortInfo[] infos)
        {
            foreach (GridColumnSortInfo info in infos)
            {
                int intIndex = Count;
                Add(info);
                info.Column.SortOrder = info.SortOrder;
                info.Column.SortIndex = intIndex;
                GridView gv = m_View as GridView;
                if (gv != null && intIndex < gv.GroupCount) info.Column.GroupIndex = intIndex;
            }
        }
    }

    public class GridColumnCollection : List<GridColumn>
    {
        private readonly ColumnView m_View;
        public GridColumnCollection(ColumnView view) { m_View = view; }

        public new void Add(GridColumn column) { column.View = m_View; base.Add(column); m_View.ColonneChangee(); }
        public void AddRange(GridColumn[] columns) { foreach (GridColumn c in columns) { c.View = m_View; base.Add(c); } m_View.ColonneChangee(); }
        public GridColumn AddField(string fieldName) { GridColumn c = new GridColumn { FieldName = fieldName, Name = "col" + fieldName }; Add(c); return c; }
        public GridColumn ColumnByFieldName(string fieldName) { return Find(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)); }
        public GridColumn ColumnByName(string name) { return Find(c => c.Name == name); }

        /// <summary>La colonne du champ donné, ou Nothing.</summary>
        public GridColumn this[string fieldName] { get { return ColumnByFieldName(fieldName); } }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }

    public class CustomColumnDisplayTextEventArgs : EventArgs
    {
        public CustomColumnDisplayTextEventArgs(GridColumn column, object value, string displayText, int listSourceRowIndex, int groupRowHandle)
        { Column = column; Value = value; DisplayText = displayText; ListSourceRowIndex = listSourceRowIndex; GroupRowHandle = groupRowHandle; }
        public GridColumn Column { get; private set; }
        public object Value { get; private set; }
        public string DisplayText { get; set; }
        public int ListSourceRowIndex { get; private set; }
        public int GroupRowHandle { get; private set; }
        public bool IsForGroupRow { get { return GroupRowHandle < 0; } }
    }
    public delegate void CustomColumnDisplayTextEventHandler(object sender, CustomColumnDisplayTextEventArgs e);

    public class RowObjectCustomDrawEventArgs : EventArgs
    {
        public Graphics Graphics { get; set; }
        public Rectangle Bounds { get; set; }
        public int RowHandle { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool Handled { get; set; }
    }
    public delegate void RowObjectCustomDrawEventHandler(object sender, RowObjectCustomDrawEventArgs e);

    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; private set; }
        public int FocusedRowHandle { get; private set; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public class BaseView : Component, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue + 1;
        private GridControl m_GridControl;

        public string Name { get; set; }
        public BorderStyles BorderStyle { get; set; } = BorderStyles.Default;
        public GridControl GridControl
        {
            get { return m_GridControl; }
            set { m_GridControl = value; }
        }

        public event EventHandler Click;
        public event EventHandler DoubleClick;
        internal void LeverClick(EventArgs e) { Click?.Invoke(this, e); }
        internal void LeverDoubleClick(EventArgs e) { DoubleClick?.Invoke(this, e); }

        /// <summary>Marque les lignes calculées comme périmées.</summary>
        internal virtual void Invalider() { }
        internal virtual void GrilleLigneCourante(int intLigneGrille) { }

        public virtual void RefreshData() { m_GridControl?.Rafraichir(); }
        public void BeginInit() { }
        public void EndInit() { m_GridControl?.Rafraichir(); }
    }

    /// <summary>Vue à colonnes : calcule les lignes montrées (filtre, tri, groupes) et les montre.</summary>
    public class ColumnView : BaseView
    {
        private List<object> m_lstLignes;
        private bool m_bln_EnCalcul;
        private int m_int_FocusedRowHandle = InvalidRowHandle;
        // Pour chaque ligne de la DataGridView : le handle de la ligne de données, ou < 0 pour une ligne de groupe.
        private readonly List<int> m_lstHandlesGrille = new List<int>();

        public ColumnView()
        {
            Columns = new GridColumnCollection(this);
            SortInfo = new GridColumnSortInfoCollection(this);
        }

        public GridColumnCollection Columns { get; private set; }
        public GridColumnSortInfoCollection SortInfo { get; private set; }

        public event CustomColumnDisplayTextEventHandler CustomColumnDisplayText;
        public event FocusedRowChangedEventHandler FocusedRowChanged;

        internal void ColonneChangee()
        {
            if (m_bln_EnCalcul) return;
            GridControl?.Rafraichir();
        }

        internal override void Invalider() { m_lstLignes = null; }

        #region "Lignes"
        /// <summary>Les lignes de la source qui passent les filtres, dans l'ordre montré.</summary>
        protected List<object> Lignes
        {
            get
            {
                if (m_lstLignes == null) m_lstLignes = CalculerLignes();
                return m_lstLignes;
            }
        }

        public object GetValeur(object ligne, string str_Champ)
        {
            if (ligne == null || string.IsNullOrEmpty(str_Champ)) return null;
            DataRowView drv = ligne as DataRowView;
            if (drv != null) return drv.Row.Table.Columns.Contains(str_Champ) ? drv[str_Champ] : null;
            PropertyDescriptor pd = TypeDescriptor.GetProperties(ligne).Find(str_Champ, true);
            return pd == null ? null : pd.GetValue(ligne);
        }

        private List<object> CalculerLignes()
        {
            List<object> lst = new List<object>();
            if (GridControl == null) return lst;
            foreach (object ligne in GridControl.ListeSource()) lst.Add(ligne);

            // Filtres des colonnes
            foreach (GridColumn col in Columns)
                if (col.FilterInfo != null && col.FilterInfo.Type == ColumnFilterType.Value)
                    lst = lst.Where(l => col.FilterInfo.Accepte(GetValeur(l, col.FieldName))).ToList();

            // Tri : colonnes regroupées d'abord (par GroupIndex), puis colonnes triées (par SortIndex).
            List<GridColumn> lstTri = ColonnesGroupees().Concat(Columns.Where(c => c.GroupIndex < 0 && c.SortIndex >= 0 && c.SortOrder != ColumnSortOrder.None).OrderBy(c => c.SortIndex)).ToList();
            if (lstTri.Count > 0)
            {
                List<object> lstIndexee = lst;
                lst = lstIndexee.Select((l, i) => new KeyValuePair<int, object>(i, l)).OrderBy(kv => kv, Comparer<KeyValuePair<int, object>>.Create((a, b) =>
                {
                    foreach (GridColumn col in lstTri)
                    {
                        string strChamp = string.IsNullOrEmpty(col.FieldNameSortGroup) || col.GroupIndex < 0 ? col.FieldName : col.FieldNameSortGroup;
                        int intComp = Comparer(GetValeur(a.Value, strChamp), GetValeur(b.Value, strChamp));
                        if (col.SortOrder == ColumnSortOrder.Descending) intComp = -intComp;
                        if (intComp != 0) return intComp;
                    }
                    return a.Key.CompareTo(b.Key);
                })).Select(kv => kv.Value).ToList();
            }
            return lst;
        }

        private static int Comparer(object a, object b)
        {
            bool blnVideA = a == null || a is DBNull, blnVideB = b == null || b is DBNull;
            if (blnVideA || blnVideB) return blnVideA == blnVideB ? 0 : (blnVideA ? -1 : 1);
            if (a.GetType() == b.GetType() && a is IComparable) return ((IComparable)a).CompareTo(b);
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture);
        }

        public List<GridColumn> ColonnesGroupees() { return Columns.Where(c => c.GroupIndex >= 0).OrderBy(c => c.GroupIndex).ToList(); }
        public List<GridColumn> ColonnesVisibles() { return Columns.Where(c => c.Visible && c.GroupIndex < 0).OrderBy(c => c.VisibleIndex).ToList(); }

        /// <summary>
        /// RowCount here counts only data rows, so it always equals DataRowCount. In DevExpress,
        /// RowCount also counts the group rows shown.
        /// </summary>
        public int RowCount { get { return Lignes.Count; } }
        public int DataRowCount { get { return Lignes.Count; } }
        public object GetRow(int rowHandle) { return rowHandle >= 0 && rowHandle < Lignes.Count ? Lignes[rowHandle] : null; }

        /// <summary>La DataRow de la ligne montrée rowHandle (0 = première ligne de données montrée).</summary>
        public DataRow GetDataRow(int rowHandle)
        {
            DataRowView drv = GetRow(rowHandle) as DataRowView;
            return drv == null ? null : drv.Row;
        }
        public object GetRowCellValue(int rowHandle, string fieldName) { return GetValeur(GetRow(rowHandle), fieldName); }
        public object GetRowCellValue(int rowHandle, GridColumn column) { return GetValeur(GetRow(rowHandle), column.FieldName); }
        public string GetRowCellDisplayText(int rowHandle, GridColumn column) { return TexteCellule(column, GetRowCellValue(rowHandle, column), rowHandle); }
        public string GetRowCellDisplayText(int rowHandle, string fieldName) { return GetRowCellDisplayText(rowHandle, Columns[fieldName]); }

        public int FocusedRowHandle
        {
            get { return m_int_FocusedRowHandle; }
            // Setting FocusedRowHandle only records the handle and raises FocusedRowChanged. The
            // DataGridView's current row does not move, unlike DevExpress, where the focused row
            // is brought into view and highlighted.
            set
            {
                int intAncien = m_int_FocusedRowHandle;
                m_int_FocusedRowHandle = value;
                if (intAncien != value) FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(intAncien, value));
            }
        }
        public DataRow GetFocusedDataRow() { return GetDataRow(m_int_FocusedRowHandle); }
        public object GetFocusedRow() { return GetRow(m_int_FocusedRowHandle); }
        public object GetFocusedRowCellValue(string fieldName) { return GetRowCellValue(m_int_FocusedRowHandle, fieldName); }

        internal override void GrilleLigneCourante(int intLigneGrille)
        {
            if (intLigneGrille >= 0 && intLigneGrille < m_lstHandlesGrille.Count) FocusedRowHandle = m_lstHandlesGrille[intLigneGrille];
        }
        #endregion

        #region "Textes"
        /// <summary>Texte montré d'une valeur : élément d'ImageComboBox, format, puis CustomColumnDisplayText.</summary>
        protected string TexteCellule(GridColumn col, object valeur, int intHandle)
        {
            // The DisplayFormat's FormatString is used whenever it is set, whatever the
            // FormatType, while in DevExpress a FormatString takes effect only with a FormatType
            // other than None. For example, "{0:N2}" loses "{0:" and its closing brace, giving
            // "N2", which is wrapped back into "{0:N2}", so 3.5 shows as 3.50 in the current
            // culture.
            string strTexte;
            RepositoryItemImageComboBox cbo = col.ColumnEdit as RepositoryItemImageComboBox;
            ImageComboBoxItem item = cbo == null ? null : cbo.Items.GetItem(valeur);
            if (item != null) strTexte = item.Description;
            else if (valeur == null || valeur is DBNull) strTexte = "";
            else if (!string.IsNullOrEmpty(col.DisplayFormat.FormatString)) strTexte = string.Format("{0:" + col.DisplayFormat.FormatString.Replace("{0:", "").TrimEnd('}') + "}", valeur);
            else strTexte = Convert.ToString(valeur);
            // ListSourceRowIndex receives the position in the filtered, sorted rows, not the index
            // in the data source as in DevExpress. For a group row it is -1 and GroupRowHandle
            // carries the negative handle, while data rows get GroupRowHandle 0.
            CustomColumnDisplayTextEventArgs e = new CustomColumnDisplayTextEventArgs(col, valeur, strTexte, intHandle < 0 ? -1 : intHandle, intHandle < 0 ? intHandle : 0);
            CustomColumnDisplayText?.Invoke(this, e);
            return e.DisplayText;
        }

        protected virtual string TexteGroupe(GridColumn col, object valeur, int intHandleGroupe)
        {
            return col.GetCaption() + ": " + TexteCellule(col, valeur, intHandleGroupe);
        }
        #endregion

        #region "Affichage"
        /// <summary>Une ligne de groupe est peinte d'un seul tenant, son texte sur toute la largeur.</summary>
        internal void PeindreGroupe(DataGridView grille, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= m_lstHandlesGrille.Count || m_lstHandlesGrille[e.RowIndex] >= 0) return;
            Rectangle rectLigne = grille.GetRowDisplayRectangle(e.RowIndex, false);
            rectLigne.Height = e.CellBounds.Height;
            rectLigne.Y = e.CellBounds.Y;
            DataGridViewRow ligne = grille.Rows[e.RowIndex];
            using (Brush pinceauFond = new SolidBrush(grille.DefaultCellStyle.BackColor))
                e.Graphics.FillRectangle(pinceauFond, e.CellBounds);
            string strTexte = Convert.ToString(ligne.Cells[0].ToolTipText);
            TextRenderer.DrawText(e.Graphics, strTexte, ligne.DefaultCellStyle.Font ?? grille.Font, rectLigne, grille.DefaultCellStyle.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.NoPrefix);
            e.Handled = true;
        }

        /// <summary>Les textes des lignes de groupe montrées, dans l'ordre.</summary>
        public List<string> TextesGroupes { get; } = new List<string>();

        /// <summary>Remplit la DataGridView : colonnes visibles, lignes de groupe et lignes de données.</summary>
        internal void Montrer(DataGridView grille)
        {
            if (GridControl == null) return;
            m_bln_EnCalcul = true;
            try
            {
                // Sans colonnes définies, la vue prend celles de la source.
                if (Columns.Count == 0 && GridControl.DataSource != null)
                    foreach (PropertyDescriptor pd in ListBindingHelper.GetListItemProperties(GridControl.DataSource, GridControl.DataMember, null))
                        Columns.Add(new GridColumn { FieldName = pd.Name, Caption = pd.DisplayName, Name = "col" + pd.Name, VisibleIndex = Columns.Count });

                List<object> lst = Lignes;
                List<GridColumn> lstVisibles = ColonnesVisibles();
                List<GridColumn> lstGroupes = ColonnesGroupees();
                grille.Rows.Clear();
                grille.Columns.Clear();
                m_lstHandlesGrille.Clear();
                TextesGroupes.Clear();
                foreach (GridColumn col in lstVisibles)
                {
                    DataGridViewColumn dgc;
                    // A column whose ColumnEdit is an ImageComboBox shows only the item's image
                    // here, with its description going to the cell tooltip. DevExpress shows the
                    // image and the description together.
                    if (col.ColumnEdit is RepositoryItemImageComboBox) dgc = new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom };
                    else dgc = new DataGridViewTextBoxColumn();
                    dgc.HeaderText = col.GetCaption();
                    dgc.Name = col.Name ?? col.FieldName;
                    dgc.FillWeight = Math.Max(1, col.Width);
                    grille.Columns.Add(dgc);
                }
                if (grille.Columns.Count == 0) return;

                object[] tabCle = null;
                int intHandleGroupe = -1;
                for (int i = 0; i < lst.Count; i++)
                {
                    object[] tabCleLigne = lstGroupes.Select(c => GetValeur(lst[i], c.FieldName)).ToArray();
                    for (int g = 0; g < lstGroupes.Count; g++)
                    {
                        if (tabCle != null && Equals(Convert.ToString(tabCle[g]), Convert.ToString(tabCleLigne[g]))) continue;
                        // Nouveau groupe à ce niveau (et à ceux en dessous)
                        for (int k = g; k < lstGroupes.Count; k++)
                        {
                            string strTexte = TexteGroupe(lstGroupes[k], tabCleLigne[k], intHandleGroupe);
                            TextesGroupes.Add(strTexte);
                            int r = grille.Rows.Add();
                            // Le texte du groupe va dans la première colonne de texte.
                            DataGridViewColumn dgcTexte = grille.Columns.Cast<DataGridViewColumn>().FirstOrDefault(dgc => !(dgc is DataGridViewImageColumn));
                            if (dgcTexte != null) grille.Rows[r].Cells[dgcTexte.Index].Value = strTexte;
                            grille.Rows[r].Cells[0].ToolTipText = strTexte;
                            grille.Rows[r].DefaultCellStyle.Font = new Font(grille.Font, FontStyle.Bold);
                            m_lstHandlesGrille.Add(intHandleGroupe--);
                        }
                        break;
                    }
                    tabCle = tabCleLigne;

                    int intLigne = grille.Rows.Add();
                    for (int c = 0; c < lstVisibles.Count; c++)
                    {
                        GridColumn col = lstVisibles[c];
                        object valeur = GetValeur(lst[i], col.FieldName);
                        RepositoryItemImageComboBox cbo = col.ColumnEdit as RepositoryItemImageComboBox;
                        if (cbo != null)
                        {
                            ImageComboBoxItem item = cbo.Items.GetItem(valeur);
                            ImageCollection images = (cbo.SmallImages ?? cbo.LargeImages) as ImageCollection;
                            grille.Rows[intLigne].Cells[c].Value = item != null && images != null && item.ImageIndex >= 0 && item.ImageIndex < images.Images.Count ? images.Images[item.ImageIndex] : null;
                            grille.Rows[intLigne].Cells[c].ToolTipText = TexteCellule(col, valeur, i);
                        }
                        else
                            grille.Rows[intLigne].Cells[c].Value = TexteCellule(col, valeur, i);
                    }
                    m_lstHandlesGrille.Add(i);
                }
                grille.ClearSelection();
            }
            finally
            {
                m_bln_EnCalcul = false;
            }
        }
        #endregion
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum GroupDrawMode { Default, Standard, Office2003, Office }

    public class GridViewAppearances : BaseAppearanceCollection
    {
        public AppearanceObject ColumnFilterButton { get { return Get("ColumnFilterButton"); } }
        public AppearanceObject ColumnFilterButtonActive { get { return Get("ColumnFilterButtonActive"); } }
        public AppearanceObject DetailTip { get { return Get("DetailTip"); } }
        public AppearanceObject Empty { get { return Get("Empty"); } }
        public AppearanceObject EvenRow { get { return Get("EvenRow"); } }
        public AppearanceObject OddRow { get { return Get("OddRow"); } }
        public AppearanceObject FilterPanel { get { return Get("FilterPanel"); } }
        public AppearanceObject FixedLine { get { return Get("FixedLine"); } }
        public AppearanceObject FocusedCell { get { return Get("FocusedCell"); } }
        public AppearanceObject FocusedRow { get { return Get("FocusedRow"); } }
        public AppearanceObject FooterPanel { get { return Get("FooterPanel"); } }
        public AppearanceObject GroupButton { get { return Get("GroupButton"); } }
        public AppearanceObject GroupFooter { get { return Get("GroupFooter"); } }
        public AppearanceObject GroupPanel { get { return Get("GroupPanel"); } }
        public AppearanceObject GroupRow { get { return Get("GroupRow"); } }
        public AppearanceObject HeaderPanel { get { return Get("HeaderPanel"); } }
        public AppearanceObject HideSelectionRow { get { return Get("HideSelectionRow"); } }
        public AppearanceObject HorzLine { get { return Get("HorzLine"); } }
        public AppearanceObject Preview { get { return Get("Preview"); } }
        public AppearanceObject Row { get { return Get("Row"); } }
        public AppearanceObject RowSeparator { get { return Get("RowSeparator"); } }
        public AppearanceObject SelectedRow { get { return Get("SelectedRow"); } }
        public AppearanceObject TopNewRow { get { return Get("TopNewRow"); } }
        public AppearanceObject VertLine { get { return Get("VertLine"); } }
        public AppearanceObject ViewCaption { get { return Get("ViewCaption"); } }
    }

    public class GridOptionsBehavior
    {
        public DefaultBoolean AllowAddRows { get; set; } = DefaultBoolean.Default;
        public DefaultBoolean AllowDeleteRows { get; set; } = DefaultBoolean.Default;
        public bool AutoExpandAllGroups { get; set; }
        public bool AutoSelectAllInEditor { get; set; } = true;
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
    }

    public class GridOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowSort { get; set; } = true;
    }

    public class GridOptionsDetail
    {
        public bool EnableMasterViewMode { get; set; } = true;
        public bool ShowDetailTabs { get; set; } = true;
    }

    public class GridOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool EnableGroupPanelMenu { get; set; } = true;
        public bool ShowGroupSortSummaryItems { get; set; } = true;
        public DefaultBoolean ShowAddNewSummaryItem { get; set; }
        public bool ShowAutoFilterRowItem { get; set; } = true;
    }

    public class GridOptionsNavigation
    {
        public bool AutoMoveRowFocus { get; set; } = true;
        public bool UseOfficePageNavigation { get; set; } = true;
        public bool UseTabKey { get; set; } = true;
    }

    public class GridOptionsSelection
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool EnableAppearanceHideSelection { get; set; } = true;
        public bool UseIndicatorForSelection { get; set; } = true;
        public bool MultiSelect { get; set; }
    }

    public class GridOptionsView
    {
        public bool RowAutoHeight { get; set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        /// <summary>
        /// ShowColumnHeaders, ShowIndicator, ShowGroupPanel and the even/odd row switches are only
        /// stored. The DataGridView always shows column headers and never a row indicator, unlike
        /// DevExpress, where these options show or hide those parts.
        /// </summary>
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowDetailButtons { get; set; } = true;
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; }
        public bool ShowGroupExpandCollapseButtons { get; set; } = true;
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowFooter { get; set; }
        public bool ShowAutoFilterRow { get; set; }
        public bool ColumnAutoWidth { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public GroupDrawMode GroupDrawMode { get; set; }
    }

    public class GridView : ColumnView
    {
        private int m_int_GroupCount;

        public GridView() { }
        public GridView(GridControl grid) { GridControl = grid; }

        /// <summary>
        /// Appearance entries are only stored. Rows, headers and group rows are drawn with the
        /// DataGridView's own colours (group rows in bold), unlike DevExpress, where these
        /// appearances set colours and fonts.
        /// </summary>
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsDetail OptionsDetail { get; } = new GridOptionsDetail();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public GridOptionsNavigation OptionsNavigation { get; } = new GridOptionsNavigation();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public int FixedLineWidth { get; set; } = 2;
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public string GroupFormat { get; set; } = "{0}: [#image]{1} {2}";
        public int GroupRowHeight { get; set; }
        public int LevelIndent { get; set; } = -1;
        public int RowHeight { get; set; } = -1;

        /// <summary>Nombre de colonnes regroupées (les premières de SortInfo).</summary>
        public int GroupCount
        {
            get { return m_int_GroupCount; }
            // Setting GroupCount only stores the number. Columns are grouped when
            // SortInfo.AddRange runs with GroupCount already set: the first GroupCount entries get
            // GroupIndex 0, 1 and so on. Setting it after AddRange therefore groups nothing,
            // whereas DevExpress regroups by the first SortInfo entries at once.
            set { m_int_GroupCount = value; }
        }

        /// <summary>
        /// CustomDrawGroupRow is never raised here, since group rows are painted by PeindreGroupe.
        /// In DevExpress it fires for each group row drawn, so handlers can paint it.
        /// </summary>
        public event RowObjectCustomDrawEventHandler CustomDrawGroupRow;

        /// <summary>Texte d'une ligne de groupe selon GroupFormat : {0} titre, {1} valeur montrée, {2} résumé.</summary>
        protected override string TexteGroupe(GridColumn col, object valeur, int intHandleGroupe)
        {
            // GroupFormat is applied with the image marker removed and an empty summary for {2},
            // then trimmed. With the default "{0}: [#image]{1} {2}", caption Status and value Open
            // give "Status: Open " and then "Status: Open". DevExpress fills {2} with the group
            // summary and draws the image.
            return string.Format(GroupFormat.Replace("[#image]", ""), col.GetCaption(), TexteCellule(col, valeur, intHandleGroupe), "").Trim();
        }

        /// <summary>
        /// Both methods are empty, so group rows are always shown with their data rows beneath and
        /// cannot be collapsed, whereas DevExpress expands or collapses every group.
        /// </summary>
        public void ExpandAllGroups() { }
        public void CollapseAllGroups() { }
    }
}
