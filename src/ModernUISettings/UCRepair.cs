/*
 * Provides a Windows Forms panel with three repair actions. Each action sits in a group box with
 * an icon, a description label and a Fix button. Two of the buttons run Wsreset.exe hidden, one
 * without arguments and one with an argument, and pump the message loop until the process exits.
 * The third asks for confirmation, then runs a PowerShell line that re-registers every AppX
 * package for all users. The constructor sets the shared completion text in doneMessage. The Load
 * handler swaps in localised texts for a non-default language and greys the labels. Click handlers
 * are attached by the control property setters as InitializeComponent assigns each button.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;
using App;
using DevComponents.DotNetBar;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using W10MPCL;

namespace ModernUISettings
{
    /// <summary>
    /// Designer-generated user control. The underscore fields hold the controls, and the matching
    /// properties wrap them so that the button setters can move Click subscriptions when a control
    /// is replaced.
    /// </summary>
    [DesignerGenerated()]
    public class UCRepair : UserControl
    {
        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes base.Dispose run even if disposing the designer components
            // throws.
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private IContainer components;

        /// <summary>
        /// Completion text shown by all three repair handlers, with AppInfo.TOOL_NAME appended. It
        /// starts as the ReadForWinStore resource and is overwritten with localised text only when
        /// updateLanguage finds a non-default language.
        /// </summary>
        private string doneMessage;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new ComponentResourceManager(typeof(UCRepair));
            this.gbRegStore = new GroupBox();
            this.PictureBox1 = new PictureBox();
            this.btxFixWinStore = new ButtonX();
            this.lblFixWinStore = new Label();
            this.gbFixSettings = new GroupBox();
            this.PictureBox2 = new PictureBox();
            this.btxFixSettings = new ButtonX();
            this.lblFixSettings = new Label();
            this.btxBack = new ButtonX();
            this.gbRegWinApp = new GroupBox();
            this.PictureBox3 = new PictureBox();
            this.btnXFixAllApps = new ButtonX();
            this.lblFixWinApps = new Label();
            this.gbRegStore.SuspendLayout();
            ((ISupportInitialize)this.PictureBox1).BeginInit();
            this.gbFixSettings.SuspendLayout();
            ((ISupportInitialize)this.PictureBox2).BeginInit();
            this.gbRegWinApp.SuspendLayout();
            ((ISupportInitialize)this.PictureBox3).BeginInit();
            base.SuspendLayout();
            // 
            // gbRegStore
            // 
            this.gbRegStore.Controls.Add(this.PictureBox1);
            this.gbRegStore.Controls.Add(this.btxFixWinStore);
            this.gbRegStore.Controls.Add(this.lblFixWinStore);
            this.gbRegStore.Location = new Point(13, 10);
            this.gbRegStore.Name = "gbRegStore";
            this.gbRegStore.Size = new Size(741, 115);
            this.gbRegStore.TabIndex = 73;
            this.gbRegStore.TabStop = false;
            this.gbRegStore.Text = "Microsoft Store";
            // 
            // PictureBox1
            // 
            this.PictureBox1.Image = (Image)resources.GetObject("PictureBox1.Image");
            this.PictureBox1.Location = new Point(20, 29);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new Size(64, 64);
            this.PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize;
            this.PictureBox1.TabIndex = 74;
            this.PictureBox1.TabStop = false;
            // 
            // btxFixWinStore
            // 
            this.btxFixWinStore.AccessibleRole = AccessibleRole.PushButton;
            this.btxFixWinStore.BackColor = SystemColors.Control;
            this.btxFixWinStore.ColorTable = eButtonColor.BlueWithBackground;
            this.btxFixWinStore.Location = new Point(658, 35);
            this.btxFixWinStore.Name = "btxFixWinStore";
            this.btxFixWinStore.Size = new Size(73, 51);
            this.btxFixWinStore.Style = eDotNetBarStyle.StyleManagerControlled;
            this.btxFixWinStore.TabIndex = 7;
            this.btxFixWinStore.Text = "Fix";
            // 
            // lblFixWinStore
            // 
            this.lblFixWinStore.Anchor = (AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left) | AnchorStyles.Right;
            this.lblFixWinStore.ForeColor = SystemColors.ControlText;
            this.lblFixWinStore.Location = new Point(92, 25);
            this.lblFixWinStore.Name = "lblFixWinStore";
            this.lblFixWinStore.Size = new Size(551, 82);
            this.lblFixWinStore.TabIndex = 6;
            this.lblFixWinStore.Text = resources.GetString("lblFixWinStore.Text");
            // 
            // gbFixSettings
            // 
            this.gbFixSettings.Controls.Add(this.PictureBox2);
            this.gbFixSettings.Controls.Add(this.btxFixSettings);
            this.gbFixSettings.Controls.Add(this.lblFixSettings);
            this.gbFixSettings.Location = new Point(13, 136);
            this.gbFixSettings.Name = "gbFixSettings";
            this.gbFixSettings.Size = new Size(741, 115);
            this.gbFixSettings.TabIndex = 74;
            this.gbFixSettings.TabStop = false;
            this.gbFixSettings.Text = "Modern UI Settings";
            // 
            // PictureBox2
            // 
            this.PictureBox2.Image = (Image)resources.GetObject("PictureBox2.Image");
            this.PictureBox2.Location = new Point(20, 29);
            this.PictureBox2.Name = "PictureBox2";
            this.PictureBox2.Size = new Size(64, 64);
            this.PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize;
            this.PictureBox2.TabIndex = 74;
            this.PictureBox2.TabStop = false;
            // 
            // btxFixSettings
            // 
            this.btxFixSettings.AccessibleRole = AccessibleRole.PushButton;
            this.btxFixSettings.BackColor = SystemColors.Control;
            this.btxFixSettings.ColorTable = eButtonColor.BlueWithBackground;
            this.btxFixSettings.Location = new Point(658, 34);
            this.btxFixSettings.Name = "btxFixSettings";
            this.btxFixSettings.Size = new Size(73, 51);
            this.btxFixSettings.Style = eDotNetBarStyle.StyleManagerControlled;
            this.btxFixSettings.TabIndex = 7;
            this.btxFixSettings.Text = "Fix";
            // 
            // lblFixSettings
            // 
            this.lblFixSettings.Anchor = (AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left) | AnchorStyles.Right;
            this.lblFixSettings.ForeColor = SystemColors.ControlText;
            this.lblFixSettings.Location = new Point(92, 25);
            this.lblFixSettings.Name = "lblFixSettings";
            this.lblFixSettings.Size = new Size(551, 80);
            this.lblFixSettings.TabIndex = 6;
            this.lblFixSettings.Text = "Check Modern UI Settings and fix some problems.";
            // 
            // btxBack
            // 
            this.btxBack.AccessibleRole = AccessibleRole.PushButton;
            this.btxBack.ColorTable = eButtonColor.BlueWithBackground;
            this.btxBack.Image = (Image)resources.GetObject("btxBack.Image");
            this.btxBack.Location = new Point(11, 425);
            this.btxBack.Name = "btxBack";
            this.btxBack.Size = new Size(109, 34);
            this.btxBack.Style = eDotNetBarStyle.StyleManagerControlled;
            this.btxBack.TabIndex = 84;
            this.btxBack.Text = "Back";
            // 
            // gbRegWinApp
            // 
            this.gbRegWinApp.Controls.Add(this.PictureBox3);
            this.gbRegWinApp.Controls.Add(this.btnXFixAllApps);
            this.gbRegWinApp.Controls.Add(this.lblFixWinApps);
            this.gbRegWinApp.Location = new Point(13, 262);
            this.gbRegWinApp.Name = "gbRegWinApp";
            this.gbRegWinApp.Size = new Size(741, 115);
            this.gbRegWinApp.TabIndex = 85;
            this.gbRegWinApp.TabStop = false;
            this.gbRegWinApp.Text = "Windows 10 Apps";
            // 
            // PictureBox3
            // 
            this.PictureBox3.Image = (Image)resources.GetObject("PictureBox3.Image");
            this.PictureBox3.Location = new Point(20, 29);
            this.PictureBox3.Name = "PictureBox3";
            this.PictureBox3.Size = new Size(64, 64);
            this.PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize;
            this.PictureBox3.TabIndex = 74;
            this.PictureBox3.TabStop = false;
            // 
            // btnXFixAllApps
            // 
            this.btnXFixAllApps.AccessibleRole = AccessibleRole.PushButton;
            this.btnXFixAllApps.BackColor = SystemColors.Control;
            this.btnXFixAllApps.ColorTable = eButtonColor.BlueWithBackground;
            this.btnXFixAllApps.Location = new Point(658, 32);
            this.btnXFixAllApps.Name = "btnXFixAllApps";
            this.btnXFixAllApps.Size = new Size(73, 51);
            this.btnXFixAllApps.Style = eDotNetBarStyle.StyleManagerControlled;
            this.btnXFixAllApps.TabIndex = 7;
            this.btnXFixAllApps.Text = "Fix";
            // 
            // lblFixWinApps
            // 
            this.lblFixWinApps.Anchor = (AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left) | AnchorStyles.Right;
            this.lblFixWinApps.ForeColor = SystemColors.ControlText;
            this.lblFixWinApps.Location = new Point(92, 25);
            this.lblFixWinApps.Name = "lblFixWinApps";
            this.lblFixWinApps.Size = new Size(551, 83);
            this.lblFixWinApps.TabIndex = 6;
            this.lblFixWinApps.Text = resources.GetString("lblFixWinApps.Text");
            // 
            // UCRepair
            // 
            this.AutoScaleDimensions = new SizeF(96.0F, 96.0F);
            this.AutoScaleMode = AutoScaleMode.Dpi;
            this.BackColor = SystemColors.Window;
            this.Controls.Add(this.gbRegWinApp);
            this.Controls.Add(this.btxBack);
            this.Controls.Add(this.gbFixSettings);
            this.Controls.Add(this.gbRegStore);
            this.Font = new Font("Segoe UI", 10.5F, FontStyle.Regular, GraphicsUnit.Point, 134);
            this.Name = "UCRepair";
            this.Size = new Size(768, 465);
            this.gbRegStore.ResumeLayout(false);
            this.gbRegStore.PerformLayout();
            ((ISupportInitialize)this.PictureBox1).EndInit();
            this.gbFixSettings.ResumeLayout(false);
            this.gbFixSettings.PerformLayout();
            ((ISupportInitialize)this.PictureBox2).EndInit();
            this.gbRegWinApp.ResumeLayout(false);
            this.gbRegWinApp.PerformLayout();
            ((ISupportInitialize)this.PictureBox3).EndInit();
            base.ResumeLayout(false);
        }

        [AccessedThroughProperty("gbRegStore")]
        private GroupBox _gbRegStore;

        internal virtual GroupBox gbRegStore
        {
            get
            {
                return this._gbRegStore;
            }

            // The Synchronized attribute makes the setter lock on this instance while it stores
            // the new control. The same holds for every property setter below.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._gbRegStore = value;
            }
        }

        [AccessedThroughProperty("PictureBox1")]
        private PictureBox _PictureBox1;

        internal virtual PictureBox PictureBox1
        {
            get
            {
                return this._PictureBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._PictureBox1 = value;
            }
        }

        [AccessedThroughProperty("btxFixWinStore")]
        private ButtonX _btxFixWinStore;

        [AccessedThroughProperty("lblFixWinStore")]
        private Label _lblFixWinStore;

        [AccessedThroughProperty("gbFixSettings")]
        private GroupBox _gbFixSettings;

        [AccessedThroughProperty("PictureBox2")]
        private PictureBox _PictureBox2;

        [AccessedThroughProperty("btxFixSettings")]
        private ButtonX _btxFixSettings;

        [AccessedThroughProperty("lblFixSettings")]
        private Label _lblFixSettings;

        [AccessedThroughProperty("btxBack")]
        private ButtonX _btxBack;

        internal virtual ButtonX btxFixWinStore
        {
            get
            {
                return this._btxFixWinStore;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old button is unsubscribed before the new one is stored, and the new one is
                // subscribed only if it is not null. Replacing the button moves the handler to it,
                // and assigning null just detaches it. Without the removal, the discarded button
                // would still run the handler.
                EventHandler eventHandler = btxFixWinStore_Click;
                if (this._btxFixWinStore != null)
                {
                    this._btxFixWinStore.Click -= eventHandler;
                }

                this._btxFixWinStore = value;
                if (this._btxFixWinStore != null)
                {
                    this._btxFixWinStore.Click += eventHandler;
                }
            }
        }

        internal virtual Label lblFixWinStore
        {
            get
            {
                return this._lblFixWinStore;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblFixWinStore = value;
            }
        }

        internal virtual GroupBox gbFixSettings
        {
            get
            {
                return this._gbFixSettings;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._gbFixSettings = value;
            }
        }

        internal virtual PictureBox PictureBox2
        {
            get
            {
                return this._PictureBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._PictureBox2 = value;
            }
        }

        internal virtual ButtonX btxFixSettings
        {
            get
            {
                return this._btxFixSettings;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same subscription swap as btxFixWinStore, here for btxFixSettings_Click.
                EventHandler eventHandler = btxFixSettings_Click;
                if (this._btxFixSettings != null)
                {
                    this._btxFixSettings.Click -= eventHandler;
                }

                this._btxFixSettings = value;
                if (this._btxFixSettings != null)
                {
                    this._btxFixSettings.Click += eventHandler;
                }
            }
        }

        internal virtual Label lblFixSettings
        {
            get
            {
                return this._lblFixSettings;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblFixSettings = value;
            }
        }

        internal virtual ButtonX btxBack
        {
            get
            {
                return this._btxBack;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same subscription swap, wiring btxBack_Click to whichever button is currently
                // assigned.
                EventHandler eventHandler = btxBack_Click;
                if (this._btxBack != null)
                {
                    this._btxBack.Click -= eventHandler;
                }

                this._btxBack = value;
                if (this._btxBack != null)
                {
                    this._btxBack.Click += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("gbRegWinApp")]
        private GroupBox _gbRegWinApp;

        internal virtual GroupBox gbRegWinApp
        {
            get
            {
                return this._gbRegWinApp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._gbRegWinApp = value;
            }
        }

        [AccessedThroughProperty("PictureBox3")]
        private PictureBox _PictureBox3;

        internal virtual PictureBox PictureBox3
        {
            get
            {
                return this._PictureBox3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._PictureBox3 = value;
            }
        }

        [AccessedThroughProperty("btnXFixAllApps")]
        private ButtonX _btnXFixAllApps;

        internal virtual ButtonX btnXFixAllApps
        {
            get
            {
                return this._btnXFixAllApps;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same subscription swap, wiring btnXFixAllApps_Click.
                EventHandler eventHandler = btnXFixAllApps_Click;
                if (this._btnXFixAllApps != null)
                {
                    this._btnXFixAllApps.Click -= eventHandler;
                }

                this._btnXFixAllApps = value;
                if (this._btnXFixAllApps != null)
                {
                    this._btnXFixAllApps.Click += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("lblFixWinApps")]
        private Label _lblFixWinApps;

        internal virtual Label lblFixWinApps
        {
            get
            {
                return this._lblFixWinApps;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblFixWinApps = value;
            }
        }

        /// <summary>
        /// Load is subscribed and doneMessage is set before InitializeComponent.
        /// InitializeComponent then assigns each button through its property, and those setters
        /// attach the Click handlers.
        /// </summary>
        public UCRepair()
        {
            Load += UCRepair_Load;
            doneMessage = MyProject.Resources.ReadForWinStore;
            InitializeComponent();
        }

        private void UCRepair_Load(object sender, EventArgs e)
        {
            // Language texts are applied first. The labels are then recoloured to DimGray,
            // replacing the ControlText colour set in InitializeComponent.
            updateLanguage();
            lblFixWinStore.ForeColor = Color.DimGray;
            lblFixSettings.ForeColor = Color.DimGray;
            lblFixWinApps.ForeColor = Color.DimGray;
        }

        private void updateLanguage()
        {
            // Texts are replaced only when the current language name differs from the Default enum
            // name; otherwise the designer and resource texts stay. The numbers are text
            // identifiers passed to MultiLanguage, and all three Fix buttons share identifier
            // 1305.
            if (MultiLanguage.CurrentLanguage != MultiLanguage.LanguageType.Default.ToString())
            {
                MultiLanguage.ComponentUpdateLangText(gbRegStore, 1565);
                MultiLanguage.ComponentUpdateLangText(lblFixWinStore, 1566);
                MultiLanguage.ComponentUpdateLangText(gbFixSettings, 1567);
                MultiLanguage.ComponentUpdateLangText(lblFixSettings, 1568);

                MultiLanguage.ComponentUpdateLangText(gbRegWinApp, 1569);
                MultiLanguage.ComponentUpdateLangText(lblFixWinApps, 1570);

                MultiLanguage.ComponentUpdateLangText(btxBack, 1558);
                MultiLanguage.ComponentUpdateLangText(btxFixWinStore, 1305);
                MultiLanguage.ComponentUpdateLangText(btxFixSettings, 1305);
                MultiLanguage.ComponentUpdateLangText(btnXFixAllApps, 1305);

                // Passed by ref so the localised string replaces the resource default used by the
                // click handlers.
                MultiLanguage.StringUpdateLangText(ref doneMessage, 1304);
            }
        }

        private void btxFixWinStore_Click(object sender, EventArgs e)
        {
            // The wait cursor is reset on both the error path and the success path.
            Cursor = Cursors.WaitCursor;
            try
            {
                // The process window is hidden, so the user sees only the wait cursor until
                // Wsreset.exe exits.
                var p = new Process();
                p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                p.StartInfo.FileName = "Wsreset.exe";
                p.StartInfo.Arguments = "";
                p.Start();
                // Polling HasExited with Application.DoEvents keeps the form repainting and
                // handling input on the UI thread while it waits for the process.
                while (!p.HasExited)
                    Application.DoEvents();
                // Dispose is reached only when Start and the wait loop complete without throwing.
                p.Dispose();
            }
            catch (Exception ex)
            {
                // A failed start, for example a missing executable, resets the cursor and shows
                // the error instead of the completion message.
                Cursor = Cursors.Default;
                MessageBox.Show(ex.Message, AppInfo.TOOL_NAME, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            Cursor = Cursors.Default;
            // This message text comes from doneMessage, which holds the localised text
            // 1304 when a language is selected, with the tool name appended.
            MessageBox.Show(doneMessage + AppInfo.TOOL_NAME, AppInfo.TOOL_NAME, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Same flow as btxFixWinStore_Click, but it passes -DisablingExpressPrefs as the
        /// Wsreset.exe argument.
        /// </summary>
        private void btxFixSettings_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            try
            {
                var p = new Process();
                p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                p.StartInfo.FileName = "Wsreset.exe";
                p.StartInfo.Arguments = "-DisablingExpressPrefs";
                p.Start();
                // As in the store handler, the loop keeps the UI responsive until the process
                // ends.
                while (!p.HasExited)
                    Application.DoEvents();
                p.Dispose();
            }
            catch (Exception ex)
            {
                // The cursor is restored before the error box, and the return skips the completion
                // message.
                Cursor = Cursors.Default;
                MessageBox.Show(ex.Message, AppInfo.TOOL_NAME, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            Cursor = Cursors.Default;
            MessageBox.Show(doneMessage + AppInfo.TOOL_NAME, AppInfo.TOOL_NAME, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private void btnXFixAllApps_Click(object sender, EventArgs e)
        {
            // Nothing happens unless the user answers Yes to the TextReinstallAllApps prompt.
            if (MessageBox.Show(this, MyProject.Resources.TextReinstallAllApps, AppInfo.TOOL_NAME, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                // UseWaitCursor is set and DoEvents is called so the wait cursor shows before the
                // script runs on the UI thread.
                UseWaitCursor = true;
                Application.DoEvents();
                // The list holds one command, so the loop below runs once. More lines added here
                // would each run in turn with a pause between them.
                var psLines = new ArrayList();
                // Lists the AppX packages of all users and, for each one, calls Add-AppxPackage
                // -Register on the AppXManifest.xml under its InstallLocation, with
                // -DisableDevelopmentMode.
                psLines.Add("Get-AppXPackage -AllUsers | foreach {Add-AppxPackage -DisableDevelopmentMode -Register \"$($_.InstallLocation)\\AppXManifest.xml\"}");
                try
                {
                    foreach (string psLine in psLines)
                    {
                        // Any exception thrown here leaves the loop, so any remaining lines are
                        // skipped and control goes to the catch below.
                        Powershell.RunPowershellScript(psLine);
                        // A 500 ms pause on the UI thread after each script line.
                        Thread.Sleep(500);
                    }

                    // The completion message is shown only if every line ran without throwing. An
                    // exception skips it, and the catch shows the error instead.
                    MessageBox.Show(this, doneMessage + AppInfo.TOOL_NAME, AppInfo.TOOL_NAME, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                catch (Exception ex)
                {
                    // The error box shows only the exception message, with the tool name as its
                    // caption.
                    MessageBox.Show(this, ex.Message, AppInfo.TOOL_NAME, MessageBoxButtons.OK, MessageBoxIcon.Error);
                }

                // Runs whether the script succeeded or failed, because the catch above handles
                // the exception.
                UseWaitCursor = false;
            }
        }

        private void btxBack_Click(object sender, EventArgs e)
        {
            // Back does nothing on this control except call CancelRepair on the StoreRegionService
            // that BackupModule exposes.
            Services.BackupModule.StoreRegionService.CancelRepair();
        }
    }
}
