using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using DevExpress.XtraBars.Ribbon;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraNavBar;


namespace NorsaNiaExe
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class Form1 : DevExpress.XtraBars.Ribbon.RibbonForm
    {
        IContainer components;

        //Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new Container();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
            mailGroup = new NavBarGroup();
            inboxItem = new NavBarItem();
            outboxItem = new NavBarItem();
            draftsItem = new NavBarItem();
            trashItem = new NavBarItem();
            organizerGroup = new NavBarGroup();
            calendarItem = new NavBarItem();
            tasksItem = new NavBarItem();
            navbarImageListLarge = new System.Windows.Forms.ImageList(components);
            navbarImageList = new System.Windows.Forms.ImageList(components);
            ribbonControl = new DevExpress.XtraBars.Ribbon.RibbonControl();
            appMenu = new ApplicationMenu(components);
            popupControlContainer2 = new PopupControlContainer(components);
            buttonEdit = new ButtonEdit();
            iNew = new DevExpress.XtraBars.BarButtonItem();
            iOpen = new DevExpress.XtraBars.BarButtonItem();
            iSave = new DevExpress.XtraBars.BarButtonItem();
            iSaveAs = new BarButtonItem();
            iExit = new BarButtonItem();
            popupControlContainer1 = new PopupControlContainer(components);
            someLabelControl2 = new LabelControl();
            someLabelControl1 = new LabelControl();
            ribbonImageCollection = new DevExpress.Utils.ImageCollection(components);
            iClose = new BarButtonItem();
            iFind = new BarButtonItem();
            iHelp = new BarButtonItem();
            iAbout = new BarButtonItem();
            siStatus = new BarStaticItem();
            siInfo = new BarStaticItem();
            alignButtonGroup = new BarButtonGroup();
            iBoldFontStyle = new BarButtonItem();
            iItalicFontStyle = new BarButtonItem();
            iUnderlinedFontStyle = new BarButtonItem();
            fontStyleButtonGroup = new BarButtonGroup();
            iLeftTextAlign = new BarButtonItem();
            iCenterTextAlign = new BarButtonItem();
            iRightTextAlign = new BarButtonItem();
            rgbiSkins = new DevExpress.XtraBars.RibbonGalleryBarItem();
            BBI_FrmMaestro = new BarButtonItem();
            BBI_MaestroTabPage = new BarButtonItem();
            ribbonImageCollectionLarge = new DevExpress.Utils.ImageCollection(components);
            homeRibbonPage = new DevExpress.XtraBars.Ribbon.RibbonPage();
            fileRibbonPageGroup = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            formatRibbonPageGroup = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            skinsRibbonPageGroup = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            exitRibbonPageGroup = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            RibbonPageTest = new DevExpress.XtraBars.Ribbon.RibbonPage();
            RibbonPageGroupMaestros = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            helpRibbonPage = new DevExpress.XtraBars.Ribbon.RibbonPage();
            helpRibbonPageGroup = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            ribbonStatusBar = new DevExpress.XtraBars.Ribbon.RibbonStatusBar();
            XtraTabbedMdiManager1 = new DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(components);
            ((System.ComponentModel.ISupportInitialize)ribbonControl).BeginInit();
            ((System.ComponentModel.ISupportInitialize)appMenu).BeginInit();
            ((System.ComponentModel.ISupportInitialize)popupControlContainer2).BeginInit();
            popupControlContainer2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)buttonEdit.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)popupControlContainer1).BeginInit();
            popupControlContainer1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)ribbonImageCollection).BeginInit();
            ((System.ComponentModel.ISupportInitialize)ribbonImageCollectionLarge).BeginInit();
            ((System.ComponentModel.ISupportInitialize)XtraTabbedMdiManager1).BeginInit();
            SuspendLayout();
            // 
            // mailGroup
            // 
            mailGroup.Caption = "Mail";
            mailGroup.ImageOptions.LargeImageIndex = 0;
            mailGroup.ItemLinks.AddRange(new NavBarItemLink[] { new NavBarItemLink(inboxItem), new NavBarItemLink(outboxItem), new NavBarItemLink(draftsItem), new NavBarItemLink(trashItem) });
            mailGroup.Name = "mailGroup";
            // 
            // inboxItem
            // 
            inboxItem.Caption = "Inbox";
            inboxItem.ImageOptions.SmallImageIndex = 0;
            inboxItem.Name = "inboxItem";
            // 
            // outboxItem
            // 
            outboxItem.Caption = "Outbox";
            outboxItem.ImageOptions.SmallImageIndex = 1;
            outboxItem.Name = "outboxItem";
            // 
            // draftsItem
            // 
            draftsItem.Caption = "Drafts";
            draftsItem.ImageOptions.SmallImageIndex = 2;
            draftsItem.Name = "draftsItem";
            // 
            // trashItem
            // 
            trashItem.Caption = "Trash";
            trashItem.ImageOptions.SmallImageIndex = 3;
            trashItem.Name = "trashItem";
            // 
            // organizerGroup
            // 
            organizerGroup.Caption = "Organizer";
            organizerGroup.ImageOptions.LargeImageIndex = 1;
            organizerGroup.ItemLinks.AddRange(new NavBarItemLink[] { new NavBarItemLink(calendarItem), new NavBarItemLink(tasksItem) });
            organizerGroup.Name = "organizerGroup";
            // 
            // calendarItem
            // 
            calendarItem.Caption = "Calendar";
            calendarItem.ImageOptions.SmallImageIndex = 4;
            calendarItem.Name = "calendarItem";
            // 
            // tasksItem
            // 
            tasksItem.Caption = "Tasks";
            tasksItem.ImageOptions.SmallImageIndex = 5;
            tasksItem.Name = "tasksItem";
            // 
            // navbarImageListLarge
            // 
            navbarImageListLarge.ImageStream = (System.Windows.Forms.ImageListStreamer)resources.GetObject("navbarImageListLarge.ImageStream");
            navbarImageListLarge.TransparentColor = System.Drawing.Color.Transparent;
            navbarImageListLarge.Images.SetKeyName(0, "Mail_32x32.png");
            navbarImageListLarge.Images.SetKeyName(1, "Organizer_32x32.png");
            // 
            // navbarImageList
            // 
            navbarImageList.ImageStream = (System.Windows.Forms.ImageListStreamer)resources.GetObject("navbarImageList.ImageStream");
            navbarImageList.TransparentColor = System.Drawing.Color.Transparent;
            navbarImageList.Images.SetKeyName(0, "Inbox_16x16.png");
            navbarImageList.Images.SetKeyName(1, "Outbox_16x16.png");
            navbarImageList.Images.SetKeyName(2, "Drafts_16x16.png");
            navbarImageList.Images.SetKeyName(3, "Trash_16x16.png");
            navbarImageList.Images.SetKeyName(4, "Calendar_16x16.png");
            navbarImageList.Images.SetKeyName(5, "Tasks_16x16.png");
            // 
            // ribbonControl
            // 
            ribbonControl.ApplicationButtonDropDownControl = appMenu;
            ribbonControl.ApplicationButtonText = null;
            ribbonControl.ExpandCollapseItem.Id = 0;
            ribbonControl.Images = ribbonImageCollection;
            
            ribbonControl.Items.AddRange(new DevExpress.XtraBars.BarItem[] { ribbonControl.SearchEditItem, 
                                                                             ribbonControl.ExpandCollapseItem,
                                                                             
                                                                             iNew,
                                                                             iOpen,
                                                                             iClose,
                                                                             iFind,
                                                                             iSave,
                                                                             iSaveAs,
                                                                             iExit,
                                                                             
                                                                             iHelp,
                                                                             iAbout,
                                                                             
                                                                             siStatus,
                                                                             siInfo,
                                                                             
                                                                             alignButtonGroup,
                                                                             iBoldFontStyle,
                                                                             iItalicFontStyle,
                                                                             iUnderlinedFontStyle,
                                                                             fontStyleButtonGroup,
                                                                             iLeftTextAlign,
                                                                             iCenterTextAlign,
                                                                             iRightTextAlign,
                                                                             rgbiSkins,
                                                                             
                                                                                BBI_FrmMaestro,
                                                                                BBI_MaestroTabPage
                                                                              
                                                                                 });
            
            
            ribbonControl.LargeImages = ribbonImageCollectionLarge;
            ribbonControl.Location = new System.Drawing.Point(0, 0);
            ribbonControl.MaxItemId = 64;
            ribbonControl.Name = "ribbonControl";
            ribbonControl.PageHeaderItemLinks.Add(iAbout);
            ribbonControl.Pages.AddRange(new DevExpress.XtraBars.Ribbon.RibbonPage[] { homeRibbonPage,
                                                                                       RibbonPageTest,
                                                                                        helpRibbonPage
                                                                                       });
            
            ribbonControl.QuickToolbarItemLinks.Add(iNew);
            ribbonControl.QuickToolbarItemLinks.Add(iOpen);
            ribbonControl.QuickToolbarItemLinks.Add(iSave);
            ribbonControl.QuickToolbarItemLinks.Add(iSaveAs);
            ribbonControl.QuickToolbarItemLinks.Add(iHelp);
            ribbonControl.RibbonStyle = RibbonControlStyle.Office2010;
            ribbonControl.Size = new System.Drawing.Size(1100, 158);
            ribbonControl.StatusBar = ribbonStatusBar;
            // 
            // appMenu
            // 
            appMenu.BottomPaneControlContainer = popupControlContainer2;
            appMenu.ItemLinks.Add(iNew);
            appMenu.ItemLinks.Add(iOpen);
            appMenu.ItemLinks.Add(iSave);
            appMenu.ItemLinks.Add(iSaveAs);
            appMenu.ItemLinks.Add(iExit);
            appMenu.Name = "appMenu";
            appMenu.Ribbon = ribbonControl;
            appMenu.RightPaneControlContainer = popupControlContainer1;
            appMenu.ShowRightPane = true;

            // 
            // popupControlContainer2
            // 
            popupControlContainer2.Appearance.BackColor = System.Drawing.Color.Transparent;
            popupControlContainer2.Appearance.Options.UseBackColor = true;
            popupControlContainer2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            popupControlContainer2.Controls.Add(buttonEdit);
            popupControlContainer2.Location = new System.Drawing.Point(238, 289);
            popupControlContainer2.Name = "popupControlContainer2";
            popupControlContainer2.Ribbon = ribbonControl;
            popupControlContainer2.Size = new System.Drawing.Size(118, 28);
            popupControlContainer2.TabIndex = 7;
            popupControlContainer2.Visible = false;
            // 
            // buttonEdit
            // 
            buttonEdit.EditValue = "Some Text";
            buttonEdit.Location = new System.Drawing.Point(3, 5);
            buttonEdit.MenuManager = ribbonControl;
            buttonEdit.Name = "buttonEdit";
            buttonEdit.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton() });
            buttonEdit.Size = new System.Drawing.Size(100, 20);
            buttonEdit.TabIndex = 0;

            // 
            // iNew
            // 
            iNew.Caption = "New";
            iNew.Description = "Creates a new, blank file.";
            iNew.Hint = "Creates a new, blank file";
            iNew.Id = 1;
            iNew.ImageOptions.ImageIndex = 0;
            iNew.ImageOptions.LargeImageIndex = 0;
            iNew.Name = "iNew";
            // 
            // iOpen
            // 
            iOpen.Caption = "&Open";
            iOpen.Description = "Opens a file.";
            iOpen.Hint = "Opens a file";
            iOpen.Id = 2;
            iOpen.ImageOptions.ImageIndex = 1;
            iOpen.ImageOptions.LargeImageIndex = 1;
            iOpen.Name = "iOpen";
            iOpen.RibbonStyle = (DevExpress.XtraBars.Ribbon.RibbonItemStyles)(DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText | DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText);
            // 
            // iSave
            // 
            iSave.Caption = "&Save";
            iSave.Description = "Saves the active document.";
            iSave.Hint = "Saves the active document";
            iSave.Id = 16;
            iSave.ImageOptions.ImageIndex = 4;
            iSave.ImageOptions.LargeImageIndex = 4;
            iSave.Name = "iSave";
            // 
            // iSaveAs
            // 
            iSaveAs.Caption = "Docs";
            iSaveAs.Description = "Saves the active document in a different location.";
            iSaveAs.Hint = "Saves the active document in a different location";
            iSaveAs.Id = 17;
            iSaveAs.ImageOptions.ImageIndex = 5;
            iSaveAs.ImageOptions.LargeImageIndex = 5;
            iSaveAs.Name = "iSaveAs";
            // 
            // iExit
            // 
            iExit.Caption = "Exit";
            iExit.Description = "Closes this program after prompting you to save unsaved data.";
            iExit.Hint = "Closes this program after prompting you to save unsaved data";
            iExit.Id = 20;
            iExit.ImageOptions.ImageIndex = 6;
            iExit.ImageOptions.LargeImageIndex = 6;
            iExit.Name = "iExit";
            // 
            // popupControlContainer1
            // 
            popupControlContainer1.Appearance.BackColor = System.Drawing.Color.Transparent;
            popupControlContainer1.Appearance.Options.UseBackColor = true;
            popupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            popupControlContainer1.Controls.Add(someLabelControl2);
            popupControlContainer1.Controls.Add(someLabelControl1);
            popupControlContainer1.Location = new System.Drawing.Point(111, 197);
            popupControlContainer1.Name = "popupControlContainer1";
            popupControlContainer1.Ribbon = ribbonControl;
            popupControlContainer1.Size = new System.Drawing.Size(76, 70);
            popupControlContainer1.TabIndex = 6;
            popupControlContainer1.Visible = false;
            // 
            // someLabelControl2
            // 
            someLabelControl2.Location = new System.Drawing.Point(3, 57);
            someLabelControl2.Name = "someLabelControl2";
            someLabelControl2.Size = new System.Drawing.Size(49, 13);
            someLabelControl2.TabIndex = 0;
            someLabelControl2.Text = "Some Info";
            // 
            // someLabelControl1
            // 
            someLabelControl1.Location = new System.Drawing.Point(3, 3);
            someLabelControl1.Name = "someLabelControl1";
            someLabelControl1.Size = new System.Drawing.Size(49, 13);
            someLabelControl1.TabIndex = 0;
            someLabelControl1.Text = "Some Info";
            // 
            // ribbonImageCollection
            // 
            ribbonImageCollection.ImageStream = (DevExpress.Utils.ImageCollectionStreamer)resources.GetObject("ribbonImageCollection.ImageStream");
            ribbonImageCollection.Images.SetKeyName(0, "Ribbon_New_16x16.png");
            ribbonImageCollection.Images.SetKeyName(1, "Ribbon_Open_16x16.png");
            ribbonImageCollection.Images.SetKeyName(2, "Ribbon_Close_16x16.png");
            ribbonImageCollection.Images.SetKeyName(3, "Ribbon_Find_16x16.png");
            ribbonImageCollection.Images.SetKeyName(4, "Ribbon_Save_16x16.png");
            ribbonImageCollection.Images.SetKeyName(5, "Ribbon_SaveAs_16x16.png");
            ribbonImageCollection.Images.SetKeyName(6, "Ribbon_Exit_16x16.png");
            ribbonImageCollection.Images.SetKeyName(7, "Ribbon_Content_16x16.png");
            ribbonImageCollection.Images.SetKeyName(8, "Ribbon_Info_16x16.png");
            ribbonImageCollection.Images.SetKeyName(9, "Ribbon_Bold_16x16.png");
            ribbonImageCollection.Images.SetKeyName(10, "Ribbon_Italic_16x16.png");
            ribbonImageCollection.Images.SetKeyName(11, "Ribbon_Underline_16x16.png");
            ribbonImageCollection.Images.SetKeyName(12, "Ribbon_AlignLeft_16x16.png");
            ribbonImageCollection.Images.SetKeyName(13, "Ribbon_AlignCenter_16x16.png");
            ribbonImageCollection.Images.SetKeyName(14, "Ribbon_AlignRight_16x16.png");
            // 
            // iClose
            // 
            iClose.Caption = "&Seleccion";
            iClose.Description = "Closes the active document.";
            iClose.Hint = "Closes the active document";
            iClose.Id = 3;
            iClose.ImageOptions.ImageIndex = 2;
            iClose.ImageOptions.LargeImageIndex = 2;
            iClose.Name = "iClose";
            iClose.RibbonStyle = (DevExpress.XtraBars.Ribbon.RibbonItemStyles)(DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText | DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText);
            // 
            // iFind
            // 
            iFind.Caption = "Find";
            iFind.Description = "Searches for the specified info.";
            iFind.Hint = "Searches for the specified info";
            iFind.Id = 15;
            iFind.ImageOptions.ImageIndex = 3;
            iFind.ImageOptions.LargeImageIndex = 3;
            iFind.Name = "iFind";
            iFind.RibbonStyle = (DevExpress.XtraBars.Ribbon.RibbonItemStyles)(DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText | DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText);
            // 
            // iHelp
            // 
            iHelp.Caption = "Help";
            iHelp.Description = "Start the program help system.";
            iHelp.Hint = "Start the program help system";
            iHelp.Id = 22;
            iHelp.ImageOptions.ImageIndex = 7;
            iHelp.ImageOptions.LargeImageIndex = 7;
            iHelp.Name = "iHelp";
            // 
            // iAbout
            // 
            iAbout.Caption = "About";
            iAbout.Description = "Displays general program information.";
            iAbout.Hint = "Displays general program information";
            iAbout.Id = 24;
            iAbout.ImageOptions.ImageIndex = 8;
            iAbout.ImageOptions.LargeImageIndex = 8;
            iAbout.Name = "iAbout";
            // 
            // siStatus
            // 
            siStatus.Caption = "Some Status Info";
            siStatus.Id = 31;
            siStatus.Name = "siStatus";
            // 
            // siInfo
            // 
            siInfo.Caption = "Some Info";
            siInfo.Id = 32;
            siInfo.Name = "siInfo";
            // 
            // alignButtonGroup
            // 
            alignButtonGroup.Caption = "Align Commands";
            alignButtonGroup.Id = 52;
            alignButtonGroup.ItemLinks.Add(iBoldFontStyle);
            alignButtonGroup.ItemLinks.Add(iItalicFontStyle);
            alignButtonGroup.ItemLinks.Add(iUnderlinedFontStyle);
            alignButtonGroup.Name = "alignButtonGroup";
            // 
            // iBoldFontStyle
            // 
            iBoldFontStyle.Caption = "Bold";
            iBoldFontStyle.Id = 53;
            iBoldFontStyle.ImageOptions.ImageIndex = 9;
            iBoldFontStyle.Name = "iBoldFontStyle";
            // 
            // iItalicFontStyle
            // 
            iItalicFontStyle.Caption = "Italic";
            iItalicFontStyle.Id = 54;
            iItalicFontStyle.ImageOptions.ImageIndex = 10;
            iItalicFontStyle.Name = "iItalicFontStyle";
            // 
            // iUnderlinedFontStyle
            // 
            iUnderlinedFontStyle.Caption = "Underlined";
            iUnderlinedFontStyle.Id = 55;
            iUnderlinedFontStyle.ImageOptions.ImageIndex = 11;
            iUnderlinedFontStyle.Name = "iUnderlinedFontStyle";
            // 
            // fontStyleButtonGroup
            // 
            fontStyleButtonGroup.Caption = "Font Style";
            fontStyleButtonGroup.Id = 56;
            fontStyleButtonGroup.ItemLinks.Add(iLeftTextAlign);
            fontStyleButtonGroup.ItemLinks.Add(iCenterTextAlign);
            fontStyleButtonGroup.ItemLinks.Add(iRightTextAlign);
            fontStyleButtonGroup.Name = "fontStyleButtonGroup";
            // 
            // iLeftTextAlign
            // 
            iLeftTextAlign.Caption = "Left";
            iLeftTextAlign.Id = 57;
            iLeftTextAlign.ImageOptions.ImageIndex = 12;
            iLeftTextAlign.Name = "iLeftTextAlign";
            // 
            // iCenterTextAlign
            // 
            iCenterTextAlign.Caption = "Center";
            iCenterTextAlign.Id = 58;
            iCenterTextAlign.ImageOptions.ImageIndex = 13;
            iCenterTextAlign.Name = "iCenterTextAlign";
            // 
            // iRightTextAlign
            // 
            iRightTextAlign.Caption = "Right";
            iRightTextAlign.Id = 59;
            iRightTextAlign.ImageOptions.ImageIndex = 14;
            iRightTextAlign.Name = "iRightTextAlign";
            // 
            // rgbiSkins
            // 
            rgbiSkins.Caption = "Skins";
            rgbiSkins.Gallery.AllowHoverImages = true;
            rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = true;
            rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseTextOptions = true;
            rgbiSkins.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            rgbiSkins.Gallery.ColumnCount = 4;
            rgbiSkins.Gallery.FixedHoverImageSize = false;
            rgbiSkins.Gallery.ImageSize = new System.Drawing.Size(32, 17);
            rgbiSkins.Gallery.ItemImageLocation = DevExpress.Utils.Locations.Top;
            rgbiSkins.Gallery.RowCount = 4;
            rgbiSkins.Id = 60;
            rgbiSkins.Name = "rgbiSkins";
            // 
            // BBI_FrmMaestro
            // 
            BBI_FrmMaestro.Caption = "Maestro";
            BBI_FrmMaestro.Id = 62;
            BBI_FrmMaestro.Name = "BBI_FrmMaestro";
            // 
            // BBI_MaestroTabPage
            // 
            BBI_MaestroTabPage.Caption = "Maestro en TabPage";
            BBI_MaestroTabPage.Id = 63;
            BBI_MaestroTabPage.Name = "BBI_MaestroTabPage";
            // 
            // ribbonImageCollectionLarge
            // 
            ribbonImageCollectionLarge.ImageSize = new System.Drawing.Size(32, 32);
            ribbonImageCollectionLarge.ImageStream = (DevExpress.Utils.ImageCollectionStreamer)resources.GetObject("ribbonImageCollectionLarge.ImageStream");
            ribbonImageCollectionLarge.Images.SetKeyName(0, "Ribbon_New_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(1, "Ribbon_Open_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(2, "Ribbon_Close_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(3, "Ribbon_Find_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(4, "Ribbon_Save_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(5, "Ribbon_SaveAs_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(6, "Ribbon_Exit_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(7, "Ribbon_Content_32x32.png");
            ribbonImageCollectionLarge.Images.SetKeyName(8, "Ribbon_Info_32x32.png");
            // 
            // homeRibbonPage
            // 
            homeRibbonPage.Groups.AddRange(new DevExpress.XtraBars.Ribbon.RibbonPageGroup[] { fileRibbonPageGroup, formatRibbonPageGroup, skinsRibbonPageGroup, exitRibbonPageGroup });
            homeRibbonPage.Name = "homeRibbonPage";
            homeRibbonPage.Text = "Home";
            // 
            // fileRibbonPageGroup
            // 
            fileRibbonPageGroup.ItemLinks.Add(iNew);
            fileRibbonPageGroup.ItemLinks.Add(iOpen);
            fileRibbonPageGroup.ItemLinks.Add(iClose);
            fileRibbonPageGroup.ItemLinks.Add(iFind);
            fileRibbonPageGroup.ItemLinks.Add(iSave);
            fileRibbonPageGroup.ItemLinks.Add(iSaveAs);
            fileRibbonPageGroup.Name = "fileRibbonPageGroup";
            fileRibbonPageGroup.Text = "File";
            // 
            // formatRibbonPageGroup
            // 
            formatRibbonPageGroup.ItemLinks.Add(alignButtonGroup);
            formatRibbonPageGroup.ItemLinks.Add(fontStyleButtonGroup);
            formatRibbonPageGroup.Name = "formatRibbonPageGroup";
            formatRibbonPageGroup.Text = "Format";
            // 
            // skinsRibbonPageGroup
            // 
            skinsRibbonPageGroup.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.False;
            skinsRibbonPageGroup.ItemLinks.Add(rgbiSkins);
            skinsRibbonPageGroup.Name = "skinsRibbonPageGroup";
            skinsRibbonPageGroup.Text = "Skins";
            // 
            // exitRibbonPageGroup
            // 
            exitRibbonPageGroup.ItemLinks.Add(iExit);
            exitRibbonPageGroup.Name = "exitRibbonPageGroup";
            exitRibbonPageGroup.Text = "Exit";
            // 
            // RibbonPageTest
            // 
            RibbonPageTest.Groups.AddRange(new DevExpress.XtraBars.Ribbon.RibbonPageGroup[] { RibbonPageGroupMaestros });
            RibbonPageTest.Name = "RibbonPageTest";
            RibbonPageTest.Text = "Test";
            // 
            // RibbonPageGroupMaestros
            // 
            RibbonPageGroupMaestros.ItemLinks.Add(BBI_FrmMaestro);
            RibbonPageGroupMaestros.ItemLinks.Add(BBI_MaestroTabPage);
            RibbonPageGroupMaestros.Name = "RibbonPageGroupMaestros";
            RibbonPageGroupMaestros.Text = "Maestros";
            // 
            // helpRibbonPage
            // 
            helpRibbonPage.Groups.AddRange(new DevExpress.XtraBars.Ribbon.RibbonPageGroup[] { helpRibbonPageGroup });
            helpRibbonPage.Name = "helpRibbonPage";
            helpRibbonPage.Text = "Help";
            // 
            // helpRibbonPageGroup
            // 
            helpRibbonPageGroup.ItemLinks.Add(iHelp);
            helpRibbonPageGroup.ItemLinks.Add(iAbout);
            helpRibbonPageGroup.Name = "helpRibbonPageGroup";
            helpRibbonPageGroup.Text = "Help";
            // 
            // ribbonStatusBar
            // 
            ribbonStatusBar.ItemLinks.Add(siStatus);
            ribbonStatusBar.ItemLinks.Add(siInfo);
            ribbonStatusBar.Location = new System.Drawing.Point(0, 676);
            ribbonStatusBar.Name = "ribbonStatusBar";
            ribbonStatusBar.Ribbon = ribbonControl;
            ribbonStatusBar.Size = new System.Drawing.Size(1100, 24);
            // 
            // XtraTabbedMdiManager1
            // 
            XtraTabbedMdiManager1.MdiParent = this;
            AllowFormGlass = DevExpress.Utils.DefaultBoolean.False;
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1100, 700);
            Controls.Add(popupControlContainer1);
            Controls.Add(popupControlContainer2);
            Controls.Add(ribbonStatusBar);
            Controls.Add(ribbonControl);
            IsMdiContainer = true;
            Name = "Form1";
            Ribbon = ribbonControl;
            StatusBar = ribbonStatusBar;
            Text = "Form1";
            ((System.ComponentModel.ISupportInitialize)ribbonControl).EndInit();
            ((System.ComponentModel.ISupportInitialize)appMenu).EndInit();
            ((System.ComponentModel.ISupportInitialize)popupControlContainer2).EndInit();
            popupControlContainer2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)buttonEdit.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)popupControlContainer1).EndInit();
            popupControlContainer1.ResumeLayout(false);
            popupControlContainer1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)ribbonImageCollection).EndInit();
            ((System.ComponentModel.ISupportInitialize)ribbonImageCollectionLarge).EndInit();
            ((System.ComponentModel.ISupportInitialize)XtraTabbedMdiManager1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        private DevExpress.XtraBars.Ribbon.RibbonControl _ribbonControl;
        private DevExpress.XtraBars.Ribbon.RibbonControl ribbonControl
        {
            get
            {
                return _ribbonControl;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = ribbonControl_Click;
                var tmpValue = _ribbonControl;
                if (tmpValue is not null)
                {
                    tmpValue.Click -= value_Click;
                }

                _ribbonControl = value;
                tmpValue = _ribbonControl;
                if (tmpValue is not null)
                {
                    tmpValue.Click += value_Click;
                }
            }
        }

        private DevExpress.XtraBars.BarStaticItem _siStatus;

        private DevExpress.XtraBars.BarStaticItem siStatus
        {
            get
            {
                return _siStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _siStatus = value;
            }
        }

        private DevExpress.XtraBars.BarStaticItem _siInfo;

        private DevExpress.XtraBars.BarStaticItem siInfo
        {
            get
            {
                return _siInfo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _siInfo = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPage _homeRibbonPage;

        private DevExpress.XtraBars.Ribbon.RibbonPage homeRibbonPage
        {
            get
            {
                return _homeRibbonPage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _homeRibbonPage = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup _fileRibbonPageGroup;

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup fileRibbonPageGroup
        {
            get
            {
                return _fileRibbonPageGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _fileRibbonPageGroup = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iNew;

        private DevExpress.XtraBars.BarButtonItem iNew
        {
            get
            {
                return _iNew;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(iNew_ItemClick);
                var tmpValue = _iNew;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _iNew = value;
                tmpValue = _iNew;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iOpen;

        private DevExpress.XtraBars.BarButtonItem iOpen
        {
            get
            {
                return _iOpen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iOpen = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iClose;

        private DevExpress.XtraBars.BarButtonItem iClose
        {
            get
            {
                return _iClose;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(iClose_ItemClick);
                var tmpValue = _iClose;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _iClose = value;
                tmpValue = _iClose;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iFind;

        private DevExpress.XtraBars.BarButtonItem iFind
        {
            get
            {
                return _iFind;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iFind = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iSave;

        private DevExpress.XtraBars.BarButtonItem iSave
        {
            get
            {
                return _iSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(iSave_ItemClick);
                var tmpValue = _iSave;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _iSave = value;
                tmpValue = _iSave;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iSaveAs;

        private DevExpress.XtraBars.BarButtonItem iSaveAs
        {
            get
            {
                return _iSaveAs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(iSaveAs_ItemClick);
                var tmpValue = _iSaveAs;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _iSaveAs = value;
                tmpValue = _iSaveAs;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup _formatRibbonPageGroup;

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup formatRibbonPageGroup
        {
            get
            {
                return _formatRibbonPageGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _formatRibbonPageGroup = value;
            }
        }

        private BarButtonGroup _alignButtonGroup;

        private BarButtonGroup alignButtonGroup
        {
            get
            {
                return _alignButtonGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _alignButtonGroup = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iBoldFontStyle;

        private DevExpress.XtraBars.BarButtonItem iBoldFontStyle
        {
            get
            {
                return _iBoldFontStyle;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iBoldFontStyle = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iItalicFontStyle;

        private DevExpress.XtraBars.BarButtonItem iItalicFontStyle
        {
            get
            {
                return _iItalicFontStyle;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iItalicFontStyle = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iUnderlinedFontStyle;

        private DevExpress.XtraBars.BarButtonItem iUnderlinedFontStyle
        {
            get
            {
                return _iUnderlinedFontStyle;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(iUnderlinedFontStyle_ItemClick);
                var tmpValue = _iUnderlinedFontStyle;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _iUnderlinedFontStyle = value;
                tmpValue = _iUnderlinedFontStyle;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }

        private BarButtonGroup _fontStyleButtonGroup;

        private BarButtonGroup fontStyleButtonGroup
        {
            get
            {
                return _fontStyleButtonGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _fontStyleButtonGroup = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iLeftTextAlign;

        private DevExpress.XtraBars.BarButtonItem iLeftTextAlign
        {
            get
            {
                return _iLeftTextAlign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iLeftTextAlign = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iCenterTextAlign;

        private DevExpress.XtraBars.BarButtonItem iCenterTextAlign
        {
            get
            {
                return _iCenterTextAlign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iCenterTextAlign = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iRightTextAlign;

        private DevExpress.XtraBars.BarButtonItem iRightTextAlign
        {
            get
            {
                return _iRightTextAlign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iRightTextAlign = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup _skinsRibbonPageGroup;

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup skinsRibbonPageGroup
        {
            get
            {
                return _skinsRibbonPageGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _skinsRibbonPageGroup = value;
            }
        }

        private DevExpress.XtraBars.RibbonGalleryBarItem _rgbiSkins;

        private DevExpress.XtraBars.RibbonGalleryBarItem rgbiSkins
        {
            get
            {
                return _rgbiSkins;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _rgbiSkins = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup _exitRibbonPageGroup;

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup exitRibbonPageGroup
        {
            get
            {
                return _exitRibbonPageGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _exitRibbonPageGroup = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iExit;

        private DevExpress.XtraBars.BarButtonItem iExit
        {
            get
            {
                return _iExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(iExit_ItemClick);
                var tmpValue = _iExit;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _iExit = value;
                tmpValue = _iExit;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPage _helpRibbonPage;

        private DevExpress.XtraBars.Ribbon.RibbonPage helpRibbonPage
        {
            get
            {
                return _helpRibbonPage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _helpRibbonPage = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup _helpRibbonPageGroup;

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup helpRibbonPageGroup
        {
            get
            {
                return _helpRibbonPageGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _helpRibbonPageGroup = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iHelp;

        private DevExpress.XtraBars.BarButtonItem iHelp
        {
            get
            {
                return _iHelp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iHelp = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _iAbout;

        private DevExpress.XtraBars.BarButtonItem iAbout
        {
            get
            {
                return _iAbout;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _iAbout = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.ApplicationMenu _appMenu;

        private DevExpress.XtraBars.Ribbon.ApplicationMenu appMenu
        {
            get
            {
                return _appMenu;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _appMenu = value;
            }
        }

        private DevExpress.XtraBars.PopupControlContainer _popupControlContainer1;

        private DevExpress.XtraBars.PopupControlContainer popupControlContainer1
        {
            get
            {
                return _popupControlContainer1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _popupControlContainer1 = value;
            }
        }

        private DevExpress.XtraEditors.LabelControl _someLabelControl2;

        private DevExpress.XtraEditors.LabelControl someLabelControl2
        {
            get
            {
                return _someLabelControl2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _someLabelControl2 = value;
            }
        }

        private DevExpress.XtraEditors.LabelControl _someLabelControl1;

        private DevExpress.XtraEditors.LabelControl someLabelControl1
        {
            get
            {
                return _someLabelControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _someLabelControl1 = value;
            }
        }

        private DevExpress.XtraBars.PopupControlContainer _popupControlContainer2;

        private DevExpress.XtraBars.PopupControlContainer popupControlContainer2
        {
            get
            {
                return _popupControlContainer2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _popupControlContainer2 = value;
            }
        }

        private DevExpress.XtraEditors.ButtonEdit _buttonEdit;

        private DevExpress.XtraEditors.ButtonEdit buttonEdit
        {
            get
            {
                return _buttonEdit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _buttonEdit = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonStatusBar _ribbonStatusBar;

        private DevExpress.XtraBars.Ribbon.RibbonStatusBar ribbonStatusBar
        {
            get
            {
                return _ribbonStatusBar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ribbonStatusBar = value;
            }
        }

        private DevExpress.Utils.ImageCollection _ribbonImageCollection;

        private DevExpress.Utils.ImageCollection ribbonImageCollection
        {
            get
            {
                return _ribbonImageCollection;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ribbonImageCollection = value;
            }
        }

        private DevExpress.Utils.ImageCollection _ribbonImageCollectionLarge;

        private DevExpress.Utils.ImageCollection ribbonImageCollectionLarge
        {
            get
            {
                return _ribbonImageCollectionLarge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ribbonImageCollectionLarge = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarGroup _mailGroup;

        private DevExpress.XtraNavBar.NavBarGroup mailGroup
        {
            get
            {
                return _mailGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mailGroup = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarGroup _organizerGroup;

        private DevExpress.XtraNavBar.NavBarGroup organizerGroup
        {
            get
            {
                return _organizerGroup;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _organizerGroup = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarItem _inboxItem;

        private DevExpress.XtraNavBar.NavBarItem inboxItem
        {
            get
            {
                return _inboxItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _inboxItem = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarItem _outboxItem;

        private DevExpress.XtraNavBar.NavBarItem outboxItem
        {
            get
            {
                return _outboxItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _outboxItem = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarItem _draftsItem;

        private DevExpress.XtraNavBar.NavBarItem draftsItem
        {
            get
            {
                return _draftsItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _draftsItem = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarItem _trashItem;

        private DevExpress.XtraNavBar.NavBarItem trashItem
        {
            get
            {
                return _trashItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _trashItem = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarItem _calendarItem;

        private DevExpress.XtraNavBar.NavBarItem calendarItem
        {
            get
            {
                return _calendarItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _calendarItem = value;
            }
        }

        private DevExpress.XtraNavBar.NavBarItem _tasksItem;

        private DevExpress.XtraNavBar.NavBarItem tasksItem
        {
            get
            {
                return _tasksItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _tasksItem = value;
            }
        }

        private System.Windows.Forms.ImageList _navbarImageList;

        private System.Windows.Forms.ImageList navbarImageList
        {
            get
            {
                return _navbarImageList;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _navbarImageList = value;
            }
        }

        private System.Windows.Forms.ImageList _navbarImageListLarge;

        private System.Windows.Forms.ImageList navbarImageListLarge
        {
            get
            {
                return _navbarImageListLarge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _navbarImageListLarge = value;
            }
        }

        private DevExpress.XtraTabbedMdi.XtraTabbedMdiManager _XtraTabbedMdiManager1;

        internal virtual DevExpress.XtraTabbedMdi.XtraTabbedMdiManager XtraTabbedMdiManager1
        {
            get
            {
                return _XtraTabbedMdiManager1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _XtraTabbedMdiManager1 = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPage _RibbonPageTest;

        internal virtual DevExpress.XtraBars.Ribbon.RibbonPage RibbonPageTest
        {
            get
            {
                return _RibbonPageTest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RibbonPageTest = value;
            }
        }

        private DevExpress.XtraBars.Ribbon.RibbonPageGroup _RibbonPageGroupMaestros;

        internal virtual DevExpress.XtraBars.Ribbon.RibbonPageGroup RibbonPageGroupMaestros
        {
            get
            {
                return _RibbonPageGroupMaestros;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RibbonPageGroupMaestros = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BBI_FrmMaestro;

        internal virtual DevExpress.XtraBars.BarButtonItem BBI_FrmMaestro
        {
            get
            {
                return _BBI_FrmMaestro;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(BBI_FrmMaestro_ItemClick);
                var tmpValue = _BBI_FrmMaestro;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _BBI_FrmMaestro = value;
                tmpValue = _BBI_FrmMaestro;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BBI_MaestroTabPage;

        internal virtual DevExpress.XtraBars.BarButtonItem BBI_MaestroTabPage
        {
            get
            {
                return _BBI_MaestroTabPage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(BBI_MaestroTabPage_ItemClick);
                var tmpValue = _BBI_MaestroTabPage;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick -= value_ItemClick;
                }

                _BBI_MaestroTabPage = value;
                tmpValue = _BBI_MaestroTabPage;
                if (tmpValue is not null)
                {
                    tmpValue.ItemClick += value_ItemClick;
                }
            }
        }
    }
}
