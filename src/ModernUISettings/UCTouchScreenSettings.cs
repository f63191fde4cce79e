/*
 * A user control that edits two touch settings held by a Module_Tweaks.MyCLSWindowsStoreTweak
 * object: a switch that turns touch off and a friction number from 0 to 64. On load it applies
 * translated texts and copies the stored values into sbDisableTouch and nudFriction. OK writes
 * them back and shows a saved message. Restore resets both values and then runs the OK path. Back
 * hands control to a cancel call on a service. Turning the switch on disables grbTouch, which
 * holds the friction box, so OK then leaves the stored friction alone.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using W10MPCL;
using Padding = System.Windows.Forms.Padding;

namespace ModernUISettings
{
	[DesignerGenerated]
	public class UCTouchScreenSettings : UserControl
	{
		private IContainer components;

		[AccessedThroughProperty("gbFriction")]
		private GroupBox _gbFriction;

		[AccessedThroughProperty("lblFriction")]
		private Label _lblFriction;

		[AccessedThroughProperty("lblFrictionAmount")]
		private Label _lblFrictionAmount;

		[AccessedThroughProperty("nudFriction")]
		private NumericUpDown _nudFriction;

		[AccessedThroughProperty("btxOK")]
		private ButtonX _btxOK;

		[AccessedThroughProperty("btxRestore")]
		private ButtonX _btxRestore;

		[AccessedThroughProperty("btxBack")]
		private ButtonX _btxBack;

		[AccessedThroughProperty("grbTouch")]
		private GroupBox _grbTouch;

		[AccessedThroughProperty("PictureBox1")]
		private PictureBox _PictureBox1;

		[AccessedThroughProperty("lblDisableTouch")]
		private Label _lblDisableTouch;

		[AccessedThroughProperty("sbDisableTouch")]
		private DevComponents.DotNetBar.Controls.SwitchButton _sbDisableTouch;

		/// <summary>
		/// The single settings object that Load reads from and that OK and Restore write to.
		/// </summary>
		private Module_Tweaks.MyCLSWindowsStoreTweak registrySettings;

		/// <summary>
		/// Set from a resource string in the constructor, possibly replaced by ApplyLanguage, and
		/// shown after each save.
		/// </summary>
		private string savedMessage;

		internal virtual GroupBox gbFriction
		{
			get
			{
				return _gbFriction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_gbFriction = value;
			}
		}

		internal virtual Label lblFriction
		{
			get
			{
				return _lblFriction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblFriction = value;
			}
		}

		internal virtual Label lblFrictionAmount
		{
			get
			{
				return _lblFrictionAmount;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblFrictionAmount = value;
			}
		}

		internal virtual NumericUpDown nudFriction
		{
			get
			{
				return _nudFriction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_nudFriction = value;
			}
		}

		internal virtual ButtonX btxOK
		{
			get
			{
				return _btxOK;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Unhooks the handler from the old button before hooking the new one, so replacing
				// the control neither leaves the old one wired nor attaches the handler twice.
				EventHandler eventHandler = btxOK_Click;
				if (_btxOK != null)
				{
					_btxOK.Click -= eventHandler;
				}
				_btxOK = value;
				if (_btxOK != null)
				{
					_btxOK.Click += eventHandler;
				}
			}
		}

		internal virtual ButtonX btxRestore
		{
			get
			{
				return _btxRestore;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btxRestore_Click;
				if (_btxRestore != null)
				{
					_btxRestore.Click -= eventHandler;
				}
				_btxRestore = value;
				if (_btxRestore != null)
				{
					_btxRestore.Click += eventHandler;
				}
			}
		}

		internal virtual ButtonX btxBack
		{
			get
			{
				return _btxBack;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btxBack_Click;
				if (_btxBack != null)
				{
					_btxBack.Click -= eventHandler;
				}
				_btxBack = value;
				if (_btxBack != null)
				{
					_btxBack.Click += eventHandler;
				}
			}
		}

		internal virtual GroupBox grbTouch
		{
			get
			{
				return _grbTouch;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbTouch = value;
			}
		}

		internal virtual PictureBox PictureBox1
		{
			get
			{
				return _PictureBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_PictureBox1 = value;
			}
		}

		internal virtual Label lblDisableTouch
		{
			get
			{
				return _lblDisableTouch;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblDisableTouch = value;
			}
		}

		internal virtual DevComponents.DotNetBar.Controls.SwitchButton sbDisableTouch
		{
			get
			{
				return _sbDisableTouch;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = sbDisableTouch_ValueChanged;
				if (_sbDisableTouch != null)
				{
					_sbDisableTouch.ValueChanged -= eventHandler;
				}
				_sbDisableTouch = value;
				if (_sbDisableTouch != null)
				{
					_sbDisableTouch.ValueChanged += eventHandler;
				}
			}
		}

		public UCTouchScreenSettings()
		{
			// The field values set here exist before any Load, so ApplyLanguage can overwrite
			// savedMessage and the handler can read registrySettings.
			Load += new EventHandler(UCTouchScreenSettings_Load);
			registrySettings = new Module_Tweaks.MyCLSWindowsStoreTweak();
			savedMessage = App.ResourceStrings.GetString(10176);
			InitializeComponent();
		}

		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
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

		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(UCTouchScreenSettings));
			gbFriction = new GroupBox();
			lblFrictionAmount = new Label();
			nudFriction = new NumericUpDown();
			lblFriction = new Label();
			btxOK = new ButtonX();
			btxRestore = new ButtonX();
			btxBack = new ButtonX();
			grbTouch = new GroupBox();
			PictureBox1 = new PictureBox();
			lblDisableTouch = new Label();
			sbDisableTouch = new DevComponents.DotNetBar.Controls.SwitchButton();
			gbFriction.SuspendLayout();
			((ISupportInitialize)nudFriction).BeginInit();
			grbTouch.SuspendLayout();
			((ISupportInitialize)PictureBox1).BeginInit();
			SuspendLayout();
			gbFriction.Controls.Add(lblFrictionAmount);
			gbFriction.Controls.Add(nudFriction);
			gbFriction.Controls.Add(lblFriction);
			gbFriction.Location = new System.Drawing.Point(119, 28);
			gbFriction.Margin = new Padding(2, 3, 2, 3);
			gbFriction.Name = App.ResourceStrings.GetString(9825);
			gbFriction.Padding = new Padding(2, 3, 2, 3);
			gbFriction.Size = new System.Drawing.Size(611, 188);
			gbFriction.TabIndex = 71;
			gbFriction.TabStop = false;
			gbFriction.Text = App.ResourceStrings.GetString(9846);
			lblFrictionAmount.Location = new System.Drawing.Point(65, 155);
			lblFrictionAmount.Margin = new Padding(2, 0, 2, 0);
			lblFrictionAmount.Name = App.ResourceStrings.GetString(9895);
			lblFrictionAmount.Size = new System.Drawing.Size(239, 21);
			lblFrictionAmount.TabIndex = 74;
			lblFrictionAmount.Text = App.ResourceStrings.GetString(9846);
			lblFrictionAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			nudFriction.Location = new System.Drawing.Point(308, 153);
			nudFriction.Margin = new Padding(2, 3, 2, 3);
			nudFriction.Maximum = new decimal(64);
			nudFriction.Name = App.ResourceStrings.GetString(9930);
			nudFriction.Size = new System.Drawing.Size(76, 26);
			nudFriction.TabIndex = 73;
			nudFriction.TextAlign = HorizontalAlignment.Center;
			lblFriction.Dock = DockStyle.Top;
			lblFriction.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
			lblFriction.Location = new System.Drawing.Point(2, 22);
			lblFriction.Margin = new Padding(2, 0, 2, 0);
			lblFriction.Name = App.ResourceStrings.GetString(9953);
			lblFriction.Size = new System.Drawing.Size(607, 106);
			lblFriction.TabIndex = 5;
			lblFriction.Text = componentResourceManager.GetString(App.ResourceStrings.GetString(9976));
			btxOK.AccessibleRole = AccessibleRole.PushButton;
			btxOK.ColorTable = eButtonColor.OrangeWithBackground;
			btxOK.Image = (System.Drawing.Image)componentResourceManager.GetObject(App.ResourceStrings.GetString(7671));
			btxOK.Location = new System.Drawing.Point(658, 426);
			btxOK.Margin = new Padding(2, 3, 2, 3);
			btxOK.Name = App.ResourceStrings.GetString(7694);
			btxOK.Size = new System.Drawing.Size(96, 34);
			btxOK.Style = eDotNetBarStyle.StyleManagerControlled;
			btxOK.TabIndex = 88;
			btxOK.Text = App.ResourceStrings.GetString(3299);
			btxRestore.AccessibleRole = AccessibleRole.PushButton;
			btxRestore.ColorTable = eButtonColor.OrangeWithBackground;
			btxRestore.Image = (System.Drawing.Image)componentResourceManager.GetObject(App.ResourceStrings.GetString(7617));
			btxRestore.Location = new System.Drawing.Point(557, 426);
			btxRestore.Margin = new Padding(2, 3, 2, 3);
			btxRestore.Name = App.ResourceStrings.GetString(7650);
			btxRestore.Size = new System.Drawing.Size(96, 34);
			btxRestore.Style = eDotNetBarStyle.StyleManagerControlled;
			btxRestore.TabIndex = 87;
			btxRestore.Text = App.ResourceStrings.GetString(4475);
			btxBack.AccessibleRole = AccessibleRole.PushButton;
			btxBack.ColorTable = eButtonColor.OrangeWithBackground;
			btxBack.Image = (System.Drawing.Image)componentResourceManager.GetObject(App.ResourceStrings.GetString(4275));
			btxBack.Location = new System.Drawing.Point(9, 426);
			btxBack.Margin = new Padding(2, 3, 2, 3);
			btxBack.Name = App.ResourceStrings.GetString(4302);
			btxBack.Size = new System.Drawing.Size(96, 34);
			btxBack.Style = eDotNetBarStyle.StyleManagerControlled;
			btxBack.TabIndex = 86;
			btxBack.Text = App.ResourceStrings.GetString(4317);
			grbTouch.Controls.Add(PictureBox1);
			grbTouch.Controls.Add(gbFriction);
			grbTouch.Location = new System.Drawing.Point(14, 16);
			grbTouch.Margin = new Padding(2, 3, 2, 3);
			grbTouch.Name = App.ResourceStrings.GetString(10009);
			grbTouch.Padding = new Padding(2, 3, 2, 3);
			grbTouch.Size = new System.Drawing.Size(740, 404);
			grbTouch.TabIndex = 89;
			grbTouch.TabStop = false;
			PictureBox1.Image = (System.Drawing.Image)componentResourceManager.GetObject(App.ResourceStrings.GetString(4906));
			PictureBox1.Location = new System.Drawing.Point(16, 38);
			PictureBox1.Margin = new Padding(2, 3, 2, 3);
			PictureBox1.Name = App.ResourceStrings.GetString(4941);
			PictureBox1.Size = new System.Drawing.Size(96, 124);
			PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize;
			PictureBox1.TabIndex = 72;
			PictureBox1.TabStop = false;
			lblDisableTouch.AutoSize = true;
			lblDisableTouch.BackColor = System.Drawing.Color.Transparent;
			lblDisableTouch.Location = new System.Drawing.Point(131, 15);
			lblDisableTouch.Margin = new Padding(2, 0, 2, 0);
			lblDisableTouch.Name = App.ResourceStrings.GetString(10026);
			lblDisableTouch.Size = new System.Drawing.Size(150, 19);
			lblDisableTouch.TabIndex = 91;
			lblDisableTouch.Text = App.ResourceStrings.GetString(10057);
			sbDisableTouch.BackgroundStyle.CornerType = eCornerType.Square;
			sbDisableTouch.Location = new System.Drawing.Point(43, 10);
			sbDisableTouch.Margin = new Padding(2, 4, 2, 4);
			sbDisableTouch.Name = App.ResourceStrings.GetString(10104);
			sbDisableTouch.Size = new System.Drawing.Size(85, 30);
			sbDisableTouch.Style = eDotNetBarStyle.StyleManagerControlled;
			sbDisableTouch.TabIndex = 90;
			base.AutoScaleDimensions = new System.Drawing.SizeF(96f, 96f);
			base.AutoScaleMode = AutoScaleMode.Dpi;
			BackColor = System.Drawing.SystemColors.Window;
			Controls.Add(lblDisableTouch);
			Controls.Add(btxOK);
			Controls.Add(sbDisableTouch);
			Controls.Add(btxRestore);
			Controls.Add(btxBack);
			Controls.Add(grbTouch);
			Font = new System.Drawing.Font(App.ResourceStrings.GetString(985), 10.5f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
			Margin = new Padding(3, 4, 3, 4);
			Name = App.ResourceStrings.GetString(10133);
			base.Size = new System.Drawing.Size(768, 465);
			gbFriction.ResumeLayout(false);
			((ISupportInitialize)nudFriction).EndInit();
			grbTouch.ResumeLayout(false);
			grbTouch.PerformLayout();
			((ISupportInitialize)PictureBox1).EndInit();
			ResumeLayout(false);
			PerformLayout();
		}

		private void UCTouchScreenSettings_Load(object sender, EventArgs e)
		{
			ApplyLanguage();
			lblFriction.ForeColor = System.Drawing.Color.DimGray;
			sbDisableTouch.Value = registrySettings.DisableTouch;
			// The designer sets Maximum to 64 and keeps the default minimum of 0, so a stored
			// friction outside 0..64 makes this setter throw ArgumentOutOfRangeException.
			nudFriction.Value = new decimal(registrySettings.Friction);
		}

		private void ApplyLanguage()
		{
			// For Chinese the method returns at once and keeps the texts set by
			// InitializeComponent and the constructor.
			if (MultiLanguage.CurrentLanguage == MultiLanguage.LanguageType.Chinese.ToString())
			{
				return;
			}
			MultiLanguage.SwitchButtonUpdateLangText(sbDisableTouch);
			MultiLanguage.ComponentUpdateLangText(lblDisableTouch, 1571);
			MultiLanguage.ComponentUpdateLangText(gbFriction, 1572);
			MultiLanguage.ComponentUpdateLangText(lblFriction, 1573);
			// Takes the same text id as gbFriction, just as the designer gives both the same
			// resource string.
			MultiLanguage.ComponentUpdateLangText(lblFrictionAmount, 1572);
			MultiLanguage.ComponentUpdateLangText(btxBack, 1558);
			MultiLanguage.ComponentUpdateLangText(btxRestore, 116);
			MultiLanguage.ComponentUpdateLangText(btxOK, 53);
			MultiLanguage.StringUpdateLangText(ref savedMessage, 991);
		}

		private void btxOK_Click(object sender, EventArgs e)
		{
			registrySettings.DisableTouch = sbDisableTouch.Value;
			// Enabled reads false when an ancestor such as grbTouch is disabled. With touch
			// switched off, only DisableTouch is saved and the stored friction stays unchanged.
			if (nudFriction.Enabled)
			{
				// NumericUpDown keeps whole numbers here, so the conversion does not round. For
				// example, 40 is stored as 40.
				registrySettings.Friction = Convert.ToInt32(nudFriction.Value);
			}
			MessageBox.Show(savedMessage, App.AppInfo.Title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
		}

		private void btxRestore_Click(object sender, EventArgs e)
		{
			sbDisableTouch.Value = false;
			nudFriction.Value = new decimal(32);
			// Friction is written directly because btxOK_Click may skip it if grbTouch is still
			// disabled when that method runs. This way 32 is stored in every case.
			registrySettings.Friction = 32;
			// Null arguments are fine because btxOK_Click ignores sender and e. The call saves
			// DisableTouch as false and shows the saved message.
			btxOK_Click(null, null);
		}

		private void btxBack_Click(object sender, EventArgs e)
		{
			App.Services.BackupModule.StoreRegionService.CancelTouchScreenSettings();
		}

		private void sbDisableTouch_ValueChanged(object sender, EventArgs e)
		{
			// The switch being on (true) disables the whole touch group, friction included.
			// Turning it off (false) enables the group again.
			grbTouch.Enabled = !sbDisableTouch.Value;
		}
	}
}
