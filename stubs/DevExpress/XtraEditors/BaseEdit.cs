// Stand-in for the DevExpress editors (BaseEdit, TextEdit, ButtonEdit, ComboBoxEdit, LookUpEdit, DateEdit, CheckEdit ...):
// each hosts a Windows Forms control and keeps EditValue, Text and the change events.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }

    /// <summary>Base of all editors: a Control hosting one Windows Forms control (Inner) that shows the value.</summary>
    public partial class BaseEdit : Control, ISupportInitialize
    {
        object editValue; bool syncing; int init;
        protected Control Inner;
        RepositoryItem properties;

        public BaseEdit()
        {
            properties = CreateRepositoryItem();
            properties.OwnerEdit = this;
            Inner = CreateInner();
            if (Inner != null)
            {
                Inner.Dock = DockStyle.Fill;
                Controls.Add(Inner);
                Inner.KeyDown += (s, e) => OnKeyDown(e);
                Inner.KeyUp += (s, e) => OnKeyUp(e);
                Inner.KeyPress += (s, e) => OnKeyPress(e);
                Inner.Click += (s, e) => OnClick(e);
                Inner.DoubleClick += (s, e) => OnDoubleClick(e);
                Inner.MouseDown += (s, e) => OnMouseDown(e);
                Inner.MouseUp += (s, e) => OnMouseUp(e);
                Inner.MouseMove += (s, e) => OnMouseMove(e);
                Inner.MouseEnter += (s, e) => OnMouseEnter(e);
                Inner.MouseLeave += (s, e) => OnMouseLeave(e);
                Inner.PreviewKeyDown += (s, e) => OnPreviewKeyDown(e);
            }
            Size = new Size(100, 20);
        }

        protected virtual RepositoryItem CreateRepositoryItem() => new RepositoryItem();
        protected virtual Control CreateInner() => null;
        [Browsable(false)] public RepositoryItem Properties => properties;

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event EventHandler Modified;
        public event CustomDisplayTextEventHandler CustomDisplayText;

        public object OldEditValue { get; private set; }
        public bool IsModified { get; set; }
        public string ErrorText { get; set; }
        public ErrorIconAlignment ErrorIconAlignment { get; set; }
        public string ToolTip { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public Utils.Menu.IDXMenuManager MenuManager { get; set; }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public BorderStyles BorderStyle { get => Properties.BorderStyle; set => Properties.BorderStyle = value; }
        public new bool Focused => ContainsFocus;
        public virtual bool ReadOnly { get => Properties.ReadOnly; set => Properties.ReadOnly = value; }

        public virtual object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value) && (editValue == null || editValue.GetType() == value?.GetType())) { if (!syncing) UpdateDisplay(); return; }
                var e = new ChangingEventArgs(editValue, value);
                EditValueChanging?.Invoke(this, e);
                Properties.RaiseEditValueChanging(this, e);
                if (e.Cancel) { UpdateDisplay(); return; }
                OldEditValue = editValue;
                editValue = e.NewValue;
                IsModified = true;
                if (!syncing) UpdateDisplay();
                OnEditValueChanged();
            }
        }
        protected virtual void OnEditValueChanged()
        {
            if (Properties.IsLoading) return; // a value set while the designer initializes the editor raises nothing
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            Properties.RaiseEditValueChanged(this);
            Modified?.Invoke(this, EventArgs.Empty);
        }
        /// <summary>Sets EditValue from what the user did in the inner control, without rewriting the inner control.</summary>
        protected void SetValueFromInner(object value)
        {
            if (syncing) return;
            syncing = true;
            try { EditValue = Properties.ParseValue(value); } finally { syncing = false; }
        }
        protected bool Syncing => syncing;
        /// <summary>Runs a change of the inner control made by the editor itself (no feedback into EditValue).</summary>
        protected void Sync(Action a) { bool old = syncing; syncing = true; try { a(); } finally { syncing = old; } }
        protected virtual void UpdateDisplay() { }
        public virtual string GetDisplayText(object value)
        {
            string t = Properties.GetDisplayText(value);
            if (CustomDisplayText != null) { var e = new CustomDisplayTextEventArgs(value, t); CustomDisplayText(this, e); t = e.DisplayText; }
            return t;
        }
        public string DisplayText => GetDisplayText(EditValue);

        protected internal virtual void OnPropertiesChanged()
        {
            if (init > 0) return;
            Properties.Appearance.ApplyTo(Inner ?? this);
            if (Inner is TextBoxBase tb) tb.ReadOnly = Properties.ReadOnly;
            UpdateDisplay();
        }

        public override string Text { get => Inner != null ? Inner.Text : base.Text; set { if (Inner != null) Inner.Text = value; else base.Text = value; } }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (Inner != null && Inner.CanFocus) Inner.Focus(); }
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); Properties.RaiseEnter(this, e); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); Properties.RaiseLeave(this, e); }
        public bool EnterMoveNextControl { get; set; }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e); Properties.RaiseKeyDown(this, e);
            if (!e.Handled && EnterMoveNextControl && e.KeyCode == Keys.Enter && e.Modifiers == Keys.None) { e.Handled = true; e.SuppressKeyPress = true; Parent?.SelectNextControl(this, true, true, true, true); }
            foreach (EditorButton b in (Properties as RepositoryItemButtonEdit)?.Buttons ?? new EditorButtonCollection())
                if (!e.Handled && b.Shortcut.IsExist && b.Shortcut.Key == e.KeyData && this is ButtonEdit be) { e.Handled = true; be.PerformClick(b); }
        }
        protected override void OnKeyUp(KeyEventArgs e) { base.OnKeyUp(e); Properties.RaiseKeyUp(this, e); }
        protected override void OnKeyPress(KeyPressEventArgs e) { base.OnKeyPress(e); Properties.RaiseKeyPress(this, e); }
        protected override void OnClick(EventArgs e) { base.OnClick(e); Properties.RaiseClick(this, e); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); Properties.RaiseDoubleClick(this, e); }
        protected override void OnValidating(CancelEventArgs e) { base.OnValidating(e); Properties.RaiseValidating(this, e); }

        public void BeginInit() { init++; Properties.BeginInit(); }
        public void EndInit() { Properties.EndInit(); if (init > 0) init--; OnPropertiesChanged(); }
        public virtual void Reset() => EditValue = null;
        public virtual void SelectAll() { (Inner as TextBoxBase)?.SelectAll(); (Inner as ComboBox)?.SelectAll(); }
        public void Refresh(bool all) => Refresh();
    }

    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }

    /// <summary>Text box editor: EditValue follows the typed text; a set EditValue is shown through the display format.</summary>
    public partial class TextEdit : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTextEdit();
        protected override Control CreateInner()
        {
            var tb = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            tb.TextChanged += (s, e) => { OnTextChanged(e); if (!Syncing) SetValueFromInner(tb.Text); };
            return tb;
        }
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;
        protected override void UpdateDisplay()
        {
            if (Inner == null) return;
            string t = ContainsFocus && EditValue is string ? (string)EditValue : GetDisplayText(EditValue);
            if (Inner.Text != t) Sync(() => Inner.Text = t);
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner is TextBox tb)
            {
                // In DevExpress, a MaxLength of 0 means no limit. Here it caps the text at the
                // Windows Forms TextBox default of 32767 characters.
                tb.MaxLength = Properties.MaxLength > 0 ? Properties.MaxLength : 32767;
                tb.PasswordChar = Properties.PasswordChar;
                tb.UseSystemPasswordChar = Properties.UseSystemPasswordChar;
                tb.CharacterCasing = Properties.CharacterCasing;
                tb.TextAlign = Properties.Appearance.TextOptions.HAlignment == HorzAlignment.Far ? HorizontalAlignment.Right : Properties.Appearance.TextOptions.HAlignment == HorzAlignment.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left;
            }
            base.OnPropertiesChanged();
        }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); UpdateDisplay(); }
        public int SelectionStart { get => (Inner as TextBoxBase)?.SelectionStart ?? 0; set { if (Inner is TextBoxBase t) t.SelectionStart = value; } }
        public int SelectionLength { get => (Inner as TextBoxBase)?.SelectionLength ?? 0; set { if (Inner is TextBoxBase t) t.SelectionLength = value; } }
        public string SelectedText { get => (Inner as TextBoxBase)?.SelectedText ?? ""; set { if (Inner is TextBoxBase t) t.SelectedText = value; } }
        public void Select(int start, int length) { if (Inner is TextBoxBase t) t.Select(start, length); }
        public void DeselectAll() { if (Inner is TextBoxBase t) t.DeselectAll(); }
        public void Cut() => (Inner as TextBoxBase)?.Cut();
        public void Copy() => (Inner as TextBoxBase)?.Copy();
        public void Paste() => (Inner as TextBoxBase)?.Paste();
        public void Undo() => (Inner as TextBoxBase)?.Undo();
        public void ScrollToCaret() => (Inner as TextBoxBase)?.ScrollToCaret();
    }

    /// <summary>Text editor with buttons docked at its side; a click raises ButtonClick/ButtonPressed.</summary>
    public partial class ButtonEdit : TextEdit
    {
        readonly Panel buttonPanel = new Panel { Dock = DockStyle.Right, Width = 0 };
        public ButtonEdit()
        {
            Controls.Add(buttonPanel);
            Properties.Buttons.CollectionChanged += (s, e) => BuildButtons();
        }
        /// <summary>An editor whose buttons nobody set shows its default button.</summary>
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (Properties.Buttons.Count == 0 && DefaultButtonKind.HasValue) Properties.Buttons.Add(new EditorButton(DefaultButtonKind.Value));
        }
        protected virtual ButtonPredefines? DefaultButtonKind => ButtonPredefines.Ellipsis;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        /// <summary>Button kinds that the hosted control already shows (a combo box shows its own arrow).</summary>
        protected virtual bool ShowsOwnButton(EditorButton b) => false;
        protected virtual void OnButtonClick(EditorButton b)
        {
            var e = new ButtonPressedEventArgs(b);
            ButtonPressed?.Invoke(this, e);
            ButtonClick?.Invoke(this, e);
            Properties.RaiseButtonClick(this, e);
        }
        public void PerformClick(EditorButton button) => OnButtonClick(button);
        internal void BuildButtons()
        {
            buttonPanel.Controls.Clear();
            int w = 0;
            for (int i = Properties.Buttons.Count - 1; i >= 0; i--)
            {
                var eb = Properties.Buttons[i];
                if (!eb.Visible || ShowsOwnButton(eb)) continue;
                var b = new Button { Dock = DockStyle.Right, Width = eb.Width > 0 ? eb.Width : 22, Enabled = eb.Enabled, TabStop = false, FlatStyle = FlatStyle.Flat, Tag = eb, Font = new Font(SystemFonts.DefaultFont.FontFamily, 7f) };
                b.Text = eb.ImageOptions.Image != null ? "" : !string.IsNullOrEmpty(eb.Caption) ? eb.Caption : Glyph(eb.Kind);
                b.Image = eb.ImageOptions.Image;
                if (eb.Kind != ButtonPredefines.Glyph && !string.IsNullOrEmpty(eb.Caption) && eb.Width <= 0) b.Width = TextRenderer.MeasureText(eb.Caption, b.Font).Width + 8;
                b.Click += (s, e) => { if (!Properties.ReadOnly || eb.Kind != ButtonPredefines.Combo) OnButtonClick(eb); };
                buttonPanel.Controls.Add(b);
                w += b.Width;
            }
            buttonPanel.Width = w;
        }
        static string Glyph(ButtonPredefines k)
        {
            switch (k)
            {
                case ButtonPredefines.Combo: case ButtonPredefines.DropDown: case ButtonPredefines.Down: case ButtonPredefines.SpinDown: return "▼";
                case ButtonPredefines.Up: case ButtonPredefines.SpinUp: return "▲";
                case ButtonPredefines.Plus: return "+";
                case ButtonPredefines.Minus: return "-";
                case ButtonPredefines.Delete: case ButtonPredefines.Close: case ButtonPredefines.Clear: return "×";
                case ButtonPredefines.OK: return "✓";
                case ButtonPredefines.Search: return "🔍";
                case ButtonPredefines.Left: case ButtonPredefines.SpinLeft: return "◄";
                case ButtonPredefines.Right: case ButtonPredefines.SpinRight: return "►";
                default: return "…";
            }
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner is TextBox tb) tb.ReadOnly = Properties.ReadOnly || Properties.TextEditStyle != TextEditStyles.Standard;
            BuildButtons();
            base.OnPropertiesChanged();
            if (Inner is TextBox tb2 && Properties.TextEditStyle != TextEditStyles.Standard) tb2.ReadOnly = true;
        }
    }

    /// <summary>Editor with a drop-down part; ShowPopup/ClosePopup open and close it.</summary>
    public partial class PopupBaseEdit : ButtonEdit
    {
        protected override ButtonPredefines? DefaultButtonKind => ButtonPredefines.Combo;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPopupBase();
        public new RepositoryItemPopupBase Properties => (RepositoryItemPopupBase)base.Properties;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Popup;
        public bool IsPopupOpen { get; protected set; }
        protected override void OnButtonClick(EditorButton b)
        {
            base.OnButtonClick(b);
            if (b.Kind == ButtonPredefines.Combo || b.Kind == ButtonPredefines.DropDown) ShowPopup();
        }
        protected bool RaiseQueryPopUp() { var e = new CancelEventArgs(); QueryPopUp?.Invoke(this, e); Properties.RaiseQueryPopUp(this, e); if (!e.Cancel) { Popup?.Invoke(this, EventArgs.Empty); Properties.RaisePopup(this); } return !e.Cancel; }
        protected void RaiseClosed(object value, bool accept)
        {
            var cu = new CloseUpEventArgs(value, accept);
            CloseUp?.Invoke(this, cu); Properties.RaiseCloseUp(this, cu);
            if (cu.AcceptValue && accept) EditValue = cu.Value;
            var c = new ClosedEventArgs(accept ? PopupCloseMode.Normal : PopupCloseMode.Cancel);
            Closed?.Invoke(this, c); Properties.RaiseClosed(this, c);
        }
        public virtual void ShowPopup() { if (RaiseQueryPopUp()) IsPopupOpen = true; }
        public virtual void ClosePopup() { if (IsPopupOpen) { IsPopupOpen = false; RaiseClosed(EditValue, false); } }
    }

    /// <summary>Combo box over Properties.Items; EditValue is the chosen item or the typed text.</summary>
    public partial class ComboBoxEdit : PopupBaseEdit
    {
        ComboBox Combo => (ComboBox)Inner;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemComboBox();
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)base.Properties;
        protected override bool ShowsOwnButton(EditorButton b) => b.Kind == ButtonPredefines.Combo || b.Kind == ButtonPredefines.DropDown;
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        protected override Control CreateInner()
        {
            var cb = new ComboBox { DropDownStyle = ComboBoxStyle.DropDown, FlatStyle = FlatStyle.Flat };
            cb.SelectedIndexChanged += (s, e) => { if (!Syncing) { SetValueFromInner(cb.SelectedItem); RaiseSelected(); } };
            cb.TextChanged += (s, e) => { OnTextChanged(e); if (!Syncing && cb.SelectedIndex < 0 && cb.DropDownStyle == ComboBoxStyle.DropDown) SetValueFromInner(cb.Text); };
            cb.DropDown += (s, e) => { if (!RaiseQueryPopUp()) BeginInvoke((Action)(() => cb.DroppedDown = false)); else IsPopupOpen = true; };
            cb.DropDownClosed += (s, e) => { if (IsPopupOpen) { IsPopupOpen = false; RaiseClosed(EditValue, true); } };
            return cb;
        }
        void RaiseSelected() { SelectedIndexChanged?.Invoke(this, EventArgs.Empty); SelectedValueChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseSelectedIndexChanged(this); }
        int lastIndex = -2;
        public int SelectedIndex
        {
            get => Properties.Items.IndexOf(EditValue);
            set { EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value] : null; }
        }
        public object SelectedItem { get => SelectedIndex >= 0 ? EditValue : null; set => EditValue = value; }
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            int i = SelectedIndex;
            if (Syncing) { lastIndex = i; return; }
            if (i != lastIndex) { lastIndex = i; RaiseSelected(); }
        }
        protected override void UpdateDisplay()
        {
            if (Inner == null) return;
            Sync(() =>
            {
                int i = Properties.Items.IndexOf(EditValue);
                if (i >= 0) { if (Combo.SelectedIndex != i) Combo.SelectedIndex = i; }
                else { if (Combo.SelectedIndex != -1) Combo.SelectedIndex = -1; Combo.Text = GetDisplayText(EditValue); }
            });
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner == null) return;
            Sync(() =>
            {
                Combo.BeginUpdate();
                Combo.Items.Clear();
                foreach (var o in Properties.Items) Combo.Items.Add(o ?? "");
                Combo.EndUpdate();
                Combo.Sorted = Properties.Sorted;
                Combo.DropDownStyle = Properties.TextEditStyle == TextEditStyles.Standard && !Properties.ReadOnly ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
                Combo.MaxLength = Properties.MaxLength;
                Combo.Enabled = true;
            });
            BuildButtons();
            Properties.Appearance.ApplyTo(Inner);
            UpdateDisplay();
        }
        public override void ShowPopup() { if (Inner != null) Combo.DroppedDown = true; }
        public override void ClosePopup() { if (Inner != null) Combo.DroppedDown = false; }
        public override void SelectAll() => Combo.SelectAll();
    }

    public partial class ImageComboBoxEdit : ComboBoxEdit { }

    /// <summary>Choice from a data source (DataSource, DisplayMember, ValueMember); EditValue is the value member.</summary>
    public partial class LookUpEditBase : PopupBaseEdit
    {
        protected ComboBox Combo => (ComboBox)Inner;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemLookUpEditBase();
        public new RepositoryItemLookUpEditBase Properties => (RepositoryItemLookUpEditBase)base.Properties;
        protected override bool ShowsOwnButton(EditorButton b) => b.Kind == ButtonPredefines.Combo || b.Kind == ButtonPredefines.DropDown;
        /// <summary>
        /// The drop-down here is a plain list of DisplayMember texts. In DevExpress LookUpEdit, the
        /// popup can show several columns of the data source.
        /// </summary>
        protected virtual ComboBoxStyle Style => ComboBoxStyle.DropDownList;
        protected override Control CreateInner()
        {
            var cb = new ComboBox { DropDownStyle = Style, FlatStyle = FlatStyle.Flat };
            cb.SelectedIndexChanged += (s, e) =>
            {
                if (Syncing) return;
                var rows = Properties.Rows;
                SetValueFromInner(rows != null && cb.SelectedIndex >= 0 && cb.SelectedIndex < rows.Count ? Properties.GetField(rows[cb.SelectedIndex], Properties.ValueMember) : null);
            };
            cb.TextChanged += (s, e) => OnTextChanged(e);
            cb.DropDown += (s, e) => { if (!RaiseQueryPopUp()) BeginInvoke((Action)(() => cb.DroppedDown = false)); else IsPopupOpen = true; };
            cb.DropDownClosed += (s, e) => { if (IsPopupOpen) { IsPopupOpen = false; RaiseClosed(EditValue, true); } };
            if (Style == ComboBoxStyle.DropDown) { cb.AutoCompleteMode = AutoCompleteMode.SuggestAppend; cb.AutoCompleteSource = AutoCompleteSource.ListItems; }
            return cb;
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner == null) return;
            Sync(() =>
            {
                Combo.BeginUpdate();
                Combo.Items.Clear();
                var rows = Properties.Rows;
                if (rows != null) foreach (var r in rows) Combo.Items.Add(Convert.ToString(Properties.GetField(r, Properties.DisplayMember)) ?? "");
                Combo.EndUpdate();
            });
            BuildButtons();
            Properties.Appearance.ApplyTo(Inner);
            UpdateDisplay();
        }
        protected override void UpdateDisplay()
        {
            if (Inner == null) return;
            Sync(() =>
            {
                var rows = Properties.Rows; int idx = -1;
                if (rows != null) for (int i = 0; i < rows.Count; i++) if (Properties.IsRowOf(rows[i], EditValue)) { idx = i; break; }
                if (idx >= Combo.Items.Count) OnPropertiesChanged();
                if (Combo.SelectedIndex != idx) Combo.SelectedIndex = idx;
                if (idx < 0 && Style == ComboBoxStyle.DropDown) Combo.Text = "";
            });
        }
        /// <summary>The data source row of the current value.</summary>
        public object GetSelectedDataRow() => Properties.GetRowByKeyValue(EditValue);
        public int ItemIndex
        {
            get { var rows = Properties.Rows; var r = GetSelectedDataRow(); return rows == null || r == null ? -1 : rows.IndexOf(r); }
            set { var rows = Properties.Rows; EditValue = rows != null && value >= 0 && value < rows.Count ? Properties.GetField(rows[value], Properties.ValueMember) : null; }
        }
        public override void ShowPopup() { if (Inner != null) Combo.DroppedDown = true; }
        public override void ClosePopup() { if (Inner != null) Combo.DroppedDown = false; }
    }

    public partial class LookUpEdit : LookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemLookUpEdit();
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)base.Properties;
    }

    public partial class GridLookUpEditBase : LookUpEditBase
    {
        /// <summary>
        /// Typed text here only autocompletes against the listed display texts. In DevExpress
        /// SearchLookUpEdit and GridLookUpEdit, the popup is a grid view with its own searching and
        /// filtering.
        /// </summary>
        protected override ComboBoxStyle Style => ComboBoxStyle.DropDown;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemSearchLookUpEdit();
        public new RepositoryItemSearchLookUpEdit Properties => (RepositoryItemSearchLookUpEdit)base.Properties;
    }

    public partial class SearchLookUpEdit : GridLookUpEditBase { }

    public partial class GridLookUpEdit : GridLookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemGridLookUpEdit();
        public new RepositoryItemGridLookUpEdit Properties => (RepositoryItemGridLookUpEdit)base.Properties;
    }

    /// <summary>Date editor: typed text is parsed once it is a whole date, or on leaving; the drop-down shows a month calendar.</summary>
    public partial class DateEdit : PopupBaseEdit
    {
        ToolStripDropDown drop;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemDateEdit();
        public new RepositoryItemDateEdit Properties => (RepositoryItemDateEdit)base.Properties;
        public DateTime DateTime
        {
            get => EditValue is DateTime d ? d : EditValue != null && !(EditValue is DBNull) && System.DateTime.TryParse(Convert.ToString(EditValue), out var p) ? p : System.DateTime.MinValue;
            set => EditValue = value;
        }
        public event EventHandler DateTimeChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); DateTimeChanged?.Invoke(this, EventArgs.Empty); }
        public override object EditValue
        {
            get => base.EditValue;
            set
            {
                object v = value;
                if (v is string s) v = s.Trim() == "" ? null : System.DateTime.TryParse(s, out var d) ? (object)d : value;
                base.EditValue = v;
            }
        }
        protected override Control CreateInner()
        {
            var tb = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            // A whole date typed counts at once, as DevExpress's masked edit takes each keystroke.
            tb.TextChanged += (s, e) => { OnTextChanged(e); if (!Syncing && System.DateTime.TryParseExact(tb.Text.Trim(), Formato, null, System.Globalization.DateTimeStyles.None, out _)) Commit(); };
            tb.Enter += (s, e) => { editing = true; UpdateDisplay(); };
            tb.Leave += (s, e) => { editing = false; Commit(); };
            tb.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) Commit(); if (e.KeyCode == Keys.Down && e.Alt) ShowPopup(); };
            return tb;
        }
        bool editing;
        /// <summary>While the editor has the focus, or when the mask is the display format too, the text follows Mask.EditMask (e.g. "g" shows the time), as DevExpress's masked edit does.</summary>
        string Formato => !string.IsNullOrEmpty(Properties.Mask.EditMask) && (editing || Properties.Mask.UseMaskAsDisplayFormat) ? Properties.Mask.EditMask
                          : string.IsNullOrEmpty(Properties.DisplayFormat.FormatString) ? "d" : Properties.DisplayFormat.FormatString;
        void Commit()
        {
            string t = Inner.Text.Trim();
            if (t == GetDisplayText(EditValue) || EditValue is DateTime c && t == c.ToString(Formato)) { UpdateDisplay(); return; }
            if (t == "") SetValueFromInner(null);
            else if (System.DateTime.TryParse(t, out var d)) SetValueFromInner(d);
            UpdateDisplay();
        }
        protected override void UpdateDisplay()
        {
            if (Inner == null) return;
            string t;
            try { t = EditValue is DateTime d ? d.ToString(Formato) : GetDisplayText(EditValue); }
            catch (FormatException) { t = GetDisplayText(EditValue); }
            if (Inner.Text != t) Sync(() => Inner.Text = t);
        }
        public override void ShowPopup()
        {
            if (Properties.ReadOnly || !RaiseQueryPopUp()) return;
            var cal = new MonthCalendar { MaxSelectionCount = 1 };
            if (EditValue is DateTime d && d >= cal.MinDate && d <= cal.MaxDate) cal.SetDate(d);
            drop = new ToolStripDropDown { Padding = Padding.Empty };
            bool chosen = false;
            cal.DateSelected += (s, e) => { chosen = true; drop.Close(); };
            drop.Items.Add(new ToolStripControlHost(cal) { Padding = Padding.Empty, Margin = Padding.Empty });
            drop.Closed += (s, e) =>
            {
                IsPopupOpen = false;
                if (chosen) { var v = EditValue is DateTime old ? cal.SelectionStart.Date + old.TimeOfDay : cal.SelectionStart.Date; RaiseClosed(v, true); }
                else RaiseClosed(EditValue, false);
            };
            IsPopupOpen = true;
            drop.Show(this, new Point(0, Height));
        }
        public override void ClosePopup() { drop?.Close(); }
    }

    public partial class MemoEdit : TextEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;
        protected override Control CreateInner()
        {
            var tb = (TextBox)base.CreateInner();
            tb.Multiline = true; tb.AcceptsReturn = true; tb.ScrollBars = ScrollBars.Vertical;
            return tb;
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner is TextBox tb) { tb.ScrollBars = Properties.ScrollBars; tb.WordWrap = Properties.WordWrap; tb.AcceptsTab = Properties.AcceptsTab; }
            base.OnPropertiesChanged();
        }
        public string[] Lines { get => ((TextBox)Inner).Lines; set => ((TextBox)Inner).Lines = value; }
    }

    public partial class MemoExEdit : MemoEdit { }

    /// <summary>Numeric editor; Value is the number shown.</summary>
    public partial class CalcEdit : PopupBaseEdit
    {
        /// <summary>
        /// This stub shows no button and no calculator drop-down. DevExpress CalcEdit opens a
        /// calculator from its drop-down button.
        /// </summary>
        protected override ButtonPredefines? DefaultButtonKind => null;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemCalcEdit();
        public new RepositoryItemCalcEdit Properties => (RepositoryItemCalcEdit)base.Properties;
        public decimal Value
        {
            get { try { return EditValue == null || EditValue is DBNull || Convert.ToString(EditValue).Trim() == "" ? 0m : Convert.ToDecimal(EditValue); } catch (FormatException) { return 0m; } }
            set => EditValue = value;
        }
    }

    public partial class SpinEdit : ButtonEdit
    {
        /// <summary>
        /// This stub shows no spin buttons, so Value changes only when it is typed or set.
        /// DevExpress SpinEdit has up and down buttons that step the value.
        /// </summary>
        protected override ButtonPredefines? DefaultButtonKind => null;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemSpinEdit();
        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)base.Properties;
        public decimal Value
        {
            get { try { return EditValue == null || EditValue is DBNull ? 0m : Convert.ToDecimal(EditValue); } catch (FormatException) { return 0m; } }
            set => EditValue = value;
        }
    }

    /// <summary>Check box editor: Checked, CheckState, EditValue (ValueChecked/ValueUnchecked) and Properties.Caption.</summary>
    public partial class CheckEdit : BaseEdit
    {
        CheckBox Box => (CheckBox)Inner;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemCheckEdit();
        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)base.Properties;
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;
        public CheckEdit() { base.EditValue = false; }
        protected override Control CreateInner()
        {
            var cb = new CheckBox { AutoSize = false };
            cb.CheckStateChanged += (s, e) =>
            {
                if (Syncing) return;
                SetValueFromInner(cb.CheckState == CheckState.Indeterminate ? Properties.ValueGrayed : cb.Checked ? Properties.ValueChecked : Properties.ValueUnchecked);
            };
            return cb;
        }
        public bool Checked { get => Box.Checked; set => EditValue = value ? Properties.ValueChecked : Properties.ValueUnchecked; }
        public CheckState CheckState
        {
            get => Box.CheckState;
            set => EditValue = value == CheckState.Checked ? Properties.ValueChecked : value == CheckState.Unchecked ? Properties.ValueUnchecked : Properties.ValueGrayed;
        }
        public override string Text { get => Properties.Caption; set => Properties.Caption = value; }
        protected override void UpdateDisplay()
        {
            var v = EditValue;
            CheckState st = Equals(v, Properties.ValueChecked) || (v is bool b && b) ? CheckState.Checked
                : (v == null || v is DBNull) && Properties.AllowGrayed ? CheckState.Indeterminate
                : Properties.ValueGrayed != null && Equals(v, Properties.ValueGrayed) ? CheckState.Indeterminate : CheckState.Unchecked;
            if (Box.CheckState != st) Sync(() => Box.CheckState = st);
        }
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            if (Properties.IsLoading) return;
            CheckedChanged?.Invoke(this, EventArgs.Empty);
            CheckStateChanged?.Invoke(this, EventArgs.Empty);
            Properties.RaiseCheckedChanged(this);
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner == null) return;
            Box.Text = Properties.Caption;
            Box.ThreeState = Properties.AllowGrayed;
            Box.AutoCheck = !Properties.ReadOnly;
            Box.CheckAlign = Properties.GlyphAlignment == HorzAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
            base.OnPropertiesChanged();
        }
    }

    /// <summary>Radio buttons over Properties.Items; EditValue is the chosen item's Value.</summary>
    public partial class RadioGroup : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemRadioGroup();
        public new RepositoryItemRadioGroup Properties => (RepositoryItemRadioGroup)base.Properties;
        public event EventHandler SelectedIndexChanged;
        protected override Control CreateInner() => new TableLayoutPanel();
        // Items may share a value (several without one): the item chosen stands while its value is the edit value, and choosing it is a change.
        int indice = -1;
        public int SelectedIndex
        {
            get => indice >= 0 && indice < Properties.Items.Count && Equals(Properties.Items[indice].Value, EditValue) ? indice : Properties.Items.GetItemIndexByValue(EditValue);
            set
            {
                int antes = SelectedIndex;
                indice = value >= 0 && value < Properties.Items.Count ? value : -1;
                object v = indice >= 0 ? Properties.Items[indice].Value : null;
                if (Equals(v, EditValue)) { if (antes != indice) { UpdateDisplay(); OnEditValueChanged(); } }
                else EditValue = v;
            }
        }
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); SelectedIndexChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseSelectedIndexChanged(this); }
        protected internal override void OnPropertiesChanged()
        {
            var p = (TableLayoutPanel)Inner; if (p == null) return;
            p.SuspendLayout(); p.Controls.Clear(); p.ColumnStyles.Clear(); p.RowStyles.Clear();
            int n = Properties.Items.Count;
            int cols = Properties.Columns > 0 ? Properties.Columns : Properties.ItemsLayout == RadioGroupItemsLayout.Flow ? n : (Width >= Height ? Math.Max(n, 1) : 1);
            if (cols < 1) cols = 1;
            int rows = Math.Max(1, (n + cols - 1) / cols);
            p.ColumnCount = cols; p.RowCount = rows;
            for (int c = 0; c < cols; c++) p.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f / cols));
            for (int r = 0; r < rows; r++) p.RowStyles.Add(new RowStyle(SizeType.Percent, 100f / rows));
            for (int i = 0; i < n; i++)
            {
                var item = Properties.Items[i]; int idx = i;
                var rb = new RadioButton { Text = item.Description, Enabled = item.Enabled, AutoSize = false, Dock = DockStyle.Fill, Tag = item };
                rb.CheckedChanged += (s, e) => { if (!Syncing && rb.Checked) { int antes = SelectedIndex; indice = idx; if (!Equals(Properties.Items[idx].Value, EditValue)) SetValueFromInner(Properties.Items[idx].Value); else if (antes != idx) OnEditValueChanged(); } };
                p.Controls.Add(rb, i % cols, i / cols);
            }
            p.ResumeLayout();
            base.OnPropertiesChanged();
        }
        protected override void UpdateDisplay()
        {
            int sel = SelectedIndex;
            Sync(() => { int i = 0; foreach (Control c in Inner.Controls) if (c is RadioButton rb) rb.Checked = i++ == sel; });
        }
    }

    public enum RadioGroupItemsLayout { Default, Column, Flow }
    public enum RadioItemHorzAlignment { Auto, Near, Center, Far }

    /// <summary>Picture editor: EditValue is an Image or its bytes.</summary>
    public partial class PictureEdit : BaseEdit
    {
        PictureBox Box => (PictureBox)Inner;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPictureEdit();
        public new RepositoryItemPictureEdit Properties => (RepositoryItemPictureEdit)base.Properties;
        protected override Control CreateInner() => new PictureBox();
        // What the Paint handlers draw goes over the picture, and is drawn again when the editor is invalidated.
        public PictureEdit() { Box.Paint += (s, e) => OnPaint(e); }
        protected override void OnInvalidated(InvalidateEventArgs e) { base.OnInvalidated(e); Box.Invalidate(); }
        public Image Image { get => Box.Image; set => EditValue = value; }
        public event EventHandler ImageChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); ImageChanged?.Invoke(this, EventArgs.Empty); }
        protected override void UpdateDisplay()
        {
            var v = EditValue;
            Image img = v as Image;
            if (img == null && v is byte[] bytes && bytes.Length > 0) try { img = Image.FromStream(new System.IO.MemoryStream(bytes)); } catch (ArgumentException) { }
            Box.Image = img;
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner == null) return;
            switch (Properties.SizeMode)
            {
                case PictureSizeMode.Stretch: case PictureSizeMode.StretchHorizontal: case PictureSizeMode.StretchVertical: Box.SizeMode = PictureBoxSizeMode.StretchImage; break;
                case PictureSizeMode.Zoom: case PictureSizeMode.Squeeze: Box.SizeMode = PictureBoxSizeMode.Zoom; break;
                default: Box.SizeMode = PictureBoxSizeMode.CenterImage; break;
            }
            base.OnPropertiesChanged();
        }
    }

    /// <summary>Progress bar: Position within Properties.Minimum..Maximum.</summary>
    public partial class ProgressBarControl : BaseEdit
    {
        ProgressBar Bar => (ProgressBar)Inner;
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemProgressBar();
        public new RepositoryItemProgressBar Properties => (RepositoryItemProgressBar)base.Properties;
        protected override Control CreateInner() => new ProgressBar();
        public ProgressBarControl() { base.EditValue = 0; }
        public int Position { get { try { return Convert.ToInt32(EditValue); } catch { return 0; } } set => EditValue = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, value)); }
        public event EventHandler PositionChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); PositionChanged?.Invoke(this, EventArgs.Empty); }
        public bool ShowProgressInTaskBar { get; set; }
        public void PerformStep() => Position += Properties.Step;
        public void Decrement(int value) => Position -= value;
        protected override void UpdateDisplay() { if (Inner != null) Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, Position)); }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner == null) return;
            Bar.Minimum = Math.Min(Properties.Minimum, Properties.Maximum); Bar.Maximum = Properties.Maximum; Bar.Step = Properties.Step;
            base.OnPropertiesChanged();
        }
    }

    public partial class MarqueeProgressBarControl : ProgressBarControl
    {
        protected override Control CreateInner() => new ProgressBar { Style = ProgressBarStyle.Marquee };
    }
}
