// Stand-in for DevExpress.XtraEditors.Repository: the editors' settings objects (Properties), also used by grid columns and bar items.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>
    /// Holds editor settings whose setters that call Changed report to the owning editor through
    /// OnPropertiesChanged. While a BeginInit or BeginUpdate is open, Changed reports nothing;
    /// EndInit or EndUpdate then reports once the count is back to zero. Editors raise the
    /// settings' events through the internal Raise methods. Lookup settings find the row of a value
    /// by comparing its ValueMember field with the value, or the KeyMember fields when the value is
    /// itself a row object. Numbers are compared as decimals, and a string is compared with other
    /// values by text.
    /// </summary>
    public enum CalendarView { Default, Classic, Vista, TouchUI, Fluent }

    /// <summary>Settings of an editor. The editor that owns it (OwnerEdit) re-reads them on each change.</summary>
    public partial class RepositoryItem : Component, ISupportInitialize
    {
        int init; bool readOnly;
        public RepositoryItem()
        {
            Appearance.Changed += (s, e) => Changed();
            DisplayFormat = new FormatInfo(); EditFormat = new FormatInfo();
        }
        [Browsable(false)] public BaseEdit OwnerEdit { get; internal set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public bool ReadOnly { get => readOnly; set { readOnly = value; Changed(); } }
        public bool AutoHeight { get; set; } = true;
        public bool AllowFocused { get; set; } = true;
        public BorderStyles BorderStyle { get; set; }
        public FormatInfo DisplayFormat { get; set; }
        public FormatInfo EditFormat { get; set; }
        public string NullText { get; set; } = "";
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public bool IsLoading => init > 0;

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event ConvertEditValueEventHandler FormatEditValue;
        public event ConvertEditValueEventHandler ParseEditValue;
        public event CustomDisplayTextEventHandler CustomDisplayText;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler Enter;
        public event EventHandler Leave;
        public event CancelEventHandler Validating;

        internal void RaiseEditValueChanged(object sender) => EditValueChanged?.Invoke(sender, EventArgs.Empty);
        internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) => EditValueChanging?.Invoke(sender, e);
        internal void RaiseClick(object sender, EventArgs e) => Click?.Invoke(sender, e);
        internal void RaiseDoubleClick(object sender, EventArgs e) => DoubleClick?.Invoke(sender, e);
        internal void RaiseKeyDown(object sender, KeyEventArgs e) => KeyDown?.Invoke(sender, e);
        internal void RaiseKeyUp(object sender, KeyEventArgs e) => KeyUp?.Invoke(sender, e);
        internal void RaiseKeyPress(object sender, KeyPressEventArgs e) => KeyPress?.Invoke(sender, e);
        internal void RaiseEnter(object sender, EventArgs e) => Enter?.Invoke(sender, e);
        internal void RaiseLeave(object sender, EventArgs e) => Leave?.Invoke(sender, e);
        internal void RaiseValidating(object sender, CancelEventArgs e) => Validating?.Invoke(sender, e);

        /// <summary>Text shown for a value: CustomDisplayText, then the display format.</summary>
        public virtual string GetDisplayText(object editValue)
        {
            var ce = new ConvertEditValueEventArgs(editValue);
            FormatEditValue?.Invoke(this, ce);
            string text = DisplayFormat.GetDisplayText(ce.Value);
            if (CustomDisplayText != null) { var e = new CustomDisplayTextEventArgs(editValue, text); CustomDisplayText(this, e); text = e.DisplayText; }
            return text;
        }
        internal object ParseValue(object value)
        {
            if (ParseEditValue == null) return value;
            var e = new ConvertEditValueEventArgs(value); ParseEditValue(this, e); return e.Value;
        }

        protected void Changed() { if (init == 0) OwnerEdit?.OnPropertiesChanged(); }
        public void BeginInit() => init++;
        public void EndInit() { if (init > 0) init--; Changed(); }
        public void BeginUpdate() => init++;
        public void EndUpdate() => EndInit();
        /// <summary>
        /// Copies only the read-only flag, appearance, both formats and the null text in this stub,
        /// and no derived item adds more, unlike DevExpress, whose Assign copies every setting of
        /// the item.
        /// </summary>
        public virtual void Assign(RepositoryItem item)
        {
            if (item == null) return;
            readOnly = item.readOnly; Appearance.Assign(item.Appearance);
            DisplayFormat = item.DisplayFormat; EditFormat = item.EditFormat; NullText = item.NullText;
        }
        /// <summary>Creates an editor of this kind with these settings (used by grid cells and bar items).</summary>
        public virtual BaseEdit CreateEditor() => new TextEdit();
    }
    public delegate void ConvertEditValueEventHandler(object sender, ConvertEditValueEventArgs e);
    public delegate void CustomDisplayTextEventHandler(object sender, CustomDisplayTextEventArgs e);

    public partial class MaskProperties
    {
        public Mask.MaskType MaskType { get; set; }
        public string EditMask { get; set; } = "";
        public bool UseMaskAsDisplayFormat { get; set; }
        public System.Globalization.CultureInfo Culture { get; set; }
    }

    public partial class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength; char passwordChar; CharacterCasing casing;
        public int MaxLength { get => maxLength; set { maxLength = value; Changed(); } }
        public char PasswordChar { get => passwordChar; set { passwordChar = value; Changed(); } }
        public bool UseSystemPasswordChar { get; set; }
        public CharacterCasing CharacterCasing { get => casing; set { casing = value; Changed(); } }
        public MaskProperties Mask { get; } = new MaskProperties();
        public Mask.MaskSettings MaskSettings { get; } = new Mask.MaskSettings();
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }
        public int EditValueChangedDelay { get; set; }
        public bool HideSelection { get; set; } = true;
        public HorzAlignment TextAlignment { get; set; }
        public override BaseEdit CreateEditor() => new TextEdit();
        public override string GetDisplayText(object editValue)
        {
            if ((DisplayFormat.FormatString ?? "") == "" && Mask.UseMaskAsDisplayFormat && Mask.EditMask != "" && editValue is IFormattable f && !(editValue is string))
                try { return f.ToString(Mask.EditMask, null); } catch (FormatException) { }
            return base.GetDisplayText(editValue);
        }
    }

    public partial class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;
        public RepositoryItemButtonEdit() { Buttons.CollectionChanged += (s, e) => Changed(); }
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => textEditStyle; set { textEditStyle = value; Changed(); } }
        public BorderStyles ButtonsStyle { get; set; }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        /// <summary>
        /// Raises ButtonPressed and then ButtonClick in one call here, whereas DevExpress raises
        /// ButtonPressed when the button goes down and ButtonClick when it is released.
        /// </summary>
        internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) { ButtonPressed?.Invoke(sender, e); ButtonClick?.Invoke(sender, e); }
        public override BaseEdit CreateEditor() => new ButtonEdit();
    }

    public partial class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public bool ShowDropDown { get; set; } = true;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Popup;
        internal void RaiseCloseUp(object s, CloseUpEventArgs e) => CloseUp?.Invoke(s, e);
        internal void RaiseClosed(object s, ClosedEventArgs e) => Closed?.Invoke(s, e);
        internal void RaiseQueryPopUp(object s, CancelEventArgs e) => QueryPopUp?.Invoke(s, e);
        internal void RaisePopup(object s) => Popup?.Invoke(s, EventArgs.Empty);
    }

    public partial class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public RepositoryItemComboBox() { Items.CollectionChanged += (s, e) => Changed(); }
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public bool Sorted { get; set; }
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        internal void RaiseSelectedIndexChanged(object s) { SelectedIndexChanged?.Invoke(s, EventArgs.Empty); SelectedValueChanged?.Invoke(s, EventArgs.Empty); }
        public override BaseEdit CreateEditor() => new ComboBoxEdit();
    }

    public partial class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource; string displayMember = "", valueMember = "";
        public object DataSource { get => dataSource; set { dataSource = value; Changed(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; Changed(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; Changed(); } }
        public string KeyMember { get; set; }
        public bool ShowFooter { get; set; }

        /// <summary>The rows of the data source and their field accessors.</summary>
        internal IList Rows => dataSource == null ? null : ListBindingHelper.GetList(dataSource) as IList;
        internal object GetField(object row, string field)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(field)) return row;
            if (row is System.Data.DataRowView drv) return drv.Row.Table.Columns.Contains(field) ? drv[field] : null;
            if (row is System.Data.DataRow dr) return dr.Table.Columns.Contains(field) ? dr[field] : null;
            var pd = TypeDescriptor.GetProperties(row).Find(field, true);
            return pd?.GetValue(row);
        }
        internal static bool SameValue(object a, object b)
        {
            if (a is System.Data.DataRowView va) a = va.Row;
            if (b is System.Data.DataRowView vb) b = vb.Row;
            if (a == null || a is DBNull) return b == null || b is DBNull;
            if (b == null || b is DBNull) return false;
            if (Equals(a, b)) return true;
            try { if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string)) return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { }
            // rows and other objects are the same only as themselves, not by their type name
            return (a is IConvertible && b is IConvertible || a is string || b is string) && string.Equals(Convert.ToString(a), Convert.ToString(b));
        }
        /// <summary>Whether a row of the data source is the one of this value: without ValueMember the value is the row, found by its KeyMember.</summary>
        internal bool IsRowOf(object row, object value)
        {
            if (ValueMember == "" && !string.IsNullOrEmpty(KeyMember) && value != null && !(value is DBNull) && !(value is IConvertible))
                return SameValue(GetField(row, KeyMember), GetField(value, KeyMember));
            return SameValue(GetField(row, ValueMember), value);
        }
        public object GetRowByKeyValue(object keyValue)
        {
            var rows = Rows; if (rows == null) return null;
            foreach (var r in rows) if (IsRowOf(r, keyValue)) return r;
            return null;
        }
        public override string GetDisplayText(object editValue)
        {
            var row = GetRowByKeyValue(editValue);
            return row == null ? (editValue == null || editValue is DBNull ? NullText : "") : base.GetDisplayText(GetField(row, DisplayMember));
        }
    }

    public partial class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        public int GetDataSourceRowIndex(string fieldName, object value) { var rows = Rows; if (rows != null) for (int i = 0; i < rows.Count; i++) if (SameValue(GetField(rows[i], fieldName), value)) return i; return -1; }
        /// <summary>
        /// Does nothing in this stub, unlike DevExpress, which sizes the lookup's dropdown columns
        /// to their contents.
        /// </summary>
        public void BestFit() { }
        public override BaseEdit CreateEditor() => new LookUpEdit();
    }

    public partial class RepositoryItemSearchLookUpEdit : RepositoryItemLookUpEditBase
    {
        XtraGrid.Views.Grid.GridView view;
        public XtraGrid.Views.Grid.GridView View { get => view ?? (view = new XtraGrid.Views.Grid.GridView()); set => view = value; }
        public XtraGrid.Views.Grid.GridView PopupView { get => View; set => View = value; }
        public override BaseEdit CreateEditor() => new SearchLookUpEdit();
    }

    public partial class RepositoryItemGridLookUpEdit : RepositoryItemSearchLookUpEdit
    {
        public override BaseEdit CreateEditor() => new GridLookUpEdit();
    }

    public partial class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemDateEdit() { DisplayFormat.FormatType = FormatType.DateTime; DisplayFormat.FormatString = "d"; EditFormat.FormatString = "d"; }
        /// <summary>
        /// Returns this date item itself in this stub, whereas in DevExpress it is a separate
        /// settings object for the calendar's time editor.
        /// </summary>
        public RepositoryItemDateEdit CalendarTimeProperties => this;
        public CalendarView CalendarView { get; set; }
        public Popup.VistaDisplayMode VistaDisplayMode { get; set; }
        public DefaultBoolean CalendarTimeEditing { get; set; }
        public DefaultBoolean CalendarDateEditing { get; set; }
        public DateTime MinValue { get; set; } = DateTime.MinValue;
        public DateTime MaxValue { get; set; } = DateTime.MaxValue;
        public string EditMask { get => Mask.EditMask; set => Mask.EditMask = value; }
        public override BaseEdit CreateEditor() => new DateEdit();
    }

    public partial class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool WordWrap { get; set; } = true;
        public bool AcceptsTab { get; set; }
        public override BaseEdit CreateEditor() => new MemoEdit();
    }

    public partial class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public object ValueGrayed { get; set; }
        public bool AllowGrayed { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;
        internal void RaiseCheckedChanged(object s) { CheckedChanged?.Invoke(s, EventArgs.Empty); CheckStateChanged?.Invoke(s, EventArgs.Empty); }
        public override BaseEdit CreateEditor() => new CheckEdit();
    }

    public partial class RepositoryItemRadioGroup : RepositoryItem
    {
        public RepositoryItemRadioGroup() { Items.CollectionChanged += (s, e) => Changed(); }
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public int Columns { get; set; }
        public RadioGroupItemsLayout ItemsLayout { get; set; }
        public RadioItemHorzAlignment ItemHorzAlignment { get; set; }
        public int FlowLayoutItemVertIndent { get; set; }
        public System.Windows.Forms.Padding Padding { get; set; }
        public event EventHandler SelectedIndexChanged;
        internal void RaiseSelectedIndexChanged(object s) => SelectedIndexChanged?.Invoke(s, EventArgs.Empty);
        public override BaseEdit CreateEditor() => new RadioGroup();
    }

    public partial class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; Changed(); } }
        public DefaultBoolean ShowMenu { get; set; }
        public DefaultBoolean ShowZoomSubMenu { get; set; }
        public CameraMenuItemVisibility ShowCameraMenuItem { get; set; }
        public bool ShowScrollBars { get; set; }
        public override BaseEdit CreateEditor() => new PictureEdit();
    }

    public partial class RepositoryItemProgressBar : RepositoryItem
    {
        int max = 100, min;
        public int Maximum { get => max; set { max = value; Changed(); } }
        public int Minimum { get => min; set { min = value; Changed(); } }
        public int Step { get; set; } = 10;
        public bool PercentView { get; set; } = true;
        public override BaseEdit CreateEditor() => new ProgressBarControl();
    }

    public partial class RepositoryItemCalcEdit : RepositoryItemPopupBase
    {
        public int Precision { get; set; } = 6;
        public override BaseEdit CreateEditor() => new CalcEdit();
    }

    public partial class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        public decimal MinValue { get; set; }
        public decimal MaxValue { get; set; }
        public override BaseEdit CreateEditor() => new SpinEdit();
    }

    public partial class RepositoryItemSearchControl : RepositoryItemButtonEdit
    {
        public override BaseEdit CreateEditor() => new SearchControl();
    }
    public partial class ClearButton : EditorButton { public ClearButton() : base(ButtonPredefines.Clear) { } }
    public partial class SearchButton : EditorButton { public SearchButton() : base(ButtonPredefines.Search) { } }

    public partial class RepositoryItemCollection : CollectionBase
    {
        public RepositoryItem this[int index] => (RepositoryItem)List[index];
        public int Add(RepositoryItem item) => List.Add(item);
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) List.Add(i); }
    }

    public partial class PersistentRepository : Component
    {
        public RepositoryItemCollection Items { get; } = new RepositoryItemCollection();
    }
}

namespace DevExpress.XtraEditors.Popup
{
    public enum VistaDisplayMode { Default, True, False }
}
