using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ModernUISettings
{
	[DesignerGenerated]
	public partial class UCTweakAppStore : UserControl
	{
		private System.ComponentModel.IContainer components;

		[AccessedThroughProperty("FolderBrowserDialog1")]
		private FolderBrowserDialog _FolderBrowserDialog1;

		[AccessedThroughProperty("btxBack")]
		private DevComponents.DotNetBar.ButtonX _btxBack;
		[AccessedThroughProperty("btxRestore")]
		private DevComponents.DotNetBar.ButtonX _btxRestore;
		[AccessedThroughProperty("btxOK")]
		private DevComponents.DotNetBar.ButtonX _btxOK;

		[AccessedThroughProperty("lblRemoveWindowsStore")]
		private Label _lblRemoveWindowsStore;

		[AccessedThroughProperty("sbRemoveWindowsStore")]
		private DevComponents.DotNetBar.Controls.SwitchButton _sbRemoveWindowsStore;

		[AccessedThroughProperty("grbWinStore")]
		private GroupBox _grbWinStore;

		[AccessedThroughProperty("lblEnableStoreOnWTG")]
		private Label _lblEnableStoreOnWTG;

		[AccessedThroughProperty("lblDisableAutoDownload")]
		private Label _lblDisableAutoDownload;

		[AccessedThroughProperty("sbEnableWindowsStoreOnWTG")]
		private DevComponents.DotNetBar.Controls.SwitchButton _sbEnableWindowsStoreOnWTG;

		[AccessedThroughProperty("sbDisableAutoDownload")]
		private DevComponents.DotNetBar.Controls.SwitchButton _sbDisableAutoDownload;

		[AccessedThroughProperty("BalloonTip1")]
		private DevComponents.DotNetBar.BalloonTip _BalloonTip1;

		Module_Tweaks.MyCLSWindowsStoreTweak storeTweak;
		string sRestartExplorer;
		string sAllTurnoff;

		public UCTweakAppStore()
		{
			base.Load += UCTweakAppStore_Load;

			storeTweak        = new Module_Tweaks.MyCLSWindowsStoreTweak();
			sRestartExplorer  = App.ResourceStrings.GetString(8384);
			sAllTurnoff       = App.ResourceStrings.GetString(8656);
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
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(UCTweakAppStore));
			this.FolderBrowserDialog1 = new System.Windows.Forms.FolderBrowserDialog();
			this.btxBack = new DevComponents.DotNetBar.ButtonX();
			this.btxRestore = new DevComponents.DotNetBar.ButtonX();
			this.btxOK = new DevComponents.DotNetBar.ButtonX();
			this.lblRemoveWindowsStore = new System.Windows.Forms.Label();
			this.sbRemoveWindowsStore = new DevComponents.DotNetBar.Controls.SwitchButton();
			this.grbWinStore = new System.Windows.Forms.GroupBox();
			this.lblEnableStoreOnWTG = new System.Windows.Forms.Label();
			this.lblDisableAutoDownload = new System.Windows.Forms.Label();
			this.sbEnableWindowsStoreOnWTG = new DevComponents.DotNetBar.Controls.SwitchButton();
			this.sbDisableAutoDownload = new DevComponents.DotNetBar.Controls.SwitchButton();
			this.BalloonTip1 = new DevComponents.DotNetBar.BalloonTip();
			this.grbWinStore.SuspendLayout();
			this.SuspendLayout();
			// 
			// btxBack
			// 
			this.btxBack.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.btxBack.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
			this.btxBack.Image = ((System.Drawing.Image)(resources.GetObject(App.ResourceStrings.GetString(4275))));
			this.btxBack.Location = new System.Drawing.Point(11, 426);
			this.btxBack.Name = App.ResourceStrings.GetString(4302);
			this.btxBack.Size = new System.Drawing.Size(109, 34);
			this.btxBack.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.btxBack.TabIndex = 83;
			this.btxBack.Text = App.ResourceStrings.GetString(4317);
			// 
			// btxRestore
			// 
			this.btxRestore.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.btxRestore.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
			this.btxRestore.Image = ((System.Drawing.Image)(resources.GetObject(App.ResourceStrings.GetString(7617))));
			this.btxRestore.Location = new System.Drawing.Point(531, 426);
			this.btxRestore.Name = App.ResourceStrings.GetString(7650);
			this.btxRestore.Size = new System.Drawing.Size(109, 34);
			this.btxRestore.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.btxRestore.TabIndex = 84;
			this.btxRestore.Text = App.ResourceStrings.GetString(4475);
			// 
			// btxOK
			// 
			this.btxOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.btxOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
			this.btxOK.Image = ((System.Drawing.Image)(resources.GetObject(App.ResourceStrings.GetString(7671))));
			this.btxOK.Location = new System.Drawing.Point(646, 426);
			this.btxOK.Name = App.ResourceStrings.GetString(7694);
			this.btxOK.Size = new System.Drawing.Size(109, 34);
			this.btxOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.btxOK.TabIndex = 85;
			this.btxOK.Text = App.ResourceStrings.GetString(3299);
			// 
			// lblRemoveWindowsStore
			// 
			this.lblRemoveWindowsStore.AutoSize = true;
			this.lblRemoveWindowsStore.BackColor = System.Drawing.Color.Transparent;
			this.BalloonTip1.SetBalloonCaption(this.lblRemoveWindowsStore, null);
			this.lblRemoveWindowsStore.Location = new System.Drawing.Point(121, 13);
			this.lblRemoveWindowsStore.Name = App.ResourceStrings.GetString(7705);
			this.lblRemoveWindowsStore.Size = new System.Drawing.Size(173, 19);
			this.lblRemoveWindowsStore.TabIndex = 87;
			this.lblRemoveWindowsStore.Text = App.ResourceStrings.GetString(7748);
			// 
			// sbRemoveWindowsStore
			// 
			this.sbRemoveWindowsStore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square;
			this.sbRemoveWindowsStore.Location = new System.Drawing.Point(33, 9);
			this.sbRemoveWindowsStore.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			this.sbRemoveWindowsStore.Name = App.ResourceStrings.GetString(7799);
			this.sbRemoveWindowsStore.Size = new System.Drawing.Size(85, 30);
			this.sbRemoveWindowsStore.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.sbRemoveWindowsStore.TabIndex = 86;
			// 
			// grbWinStore
			// 
			this.grbWinStore.Controls.Add(this.lblEnableStoreOnWTG);
			this.grbWinStore.Controls.Add(this.lblDisableAutoDownload);
			this.grbWinStore.Controls.Add(this.sbEnableWindowsStoreOnWTG);
			this.grbWinStore.Controls.Add(this.sbDisableAutoDownload);
			this.grbWinStore.Location = new System.Drawing.Point(12, 14);
			this.grbWinStore.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
			this.grbWinStore.Name = App.ResourceStrings.GetString(7840);
			this.grbWinStore.Padding = new System.Windows.Forms.Padding(3, 4, 3, 4);
			this.grbWinStore.Size = new System.Drawing.Size(744, 405);
			this.grbWinStore.TabIndex = 88;
			this.grbWinStore.TabStop = false;
			// 
			// lblEnableStoreOnWTG
			// 
			this.lblEnableStoreOnWTG.AutoSize = true;
			this.lblEnableStoreOnWTG.BackColor = System.Drawing.Color.Transparent;
			this.BalloonTip1.SetBalloonCaption(this.lblEnableStoreOnWTG, null);
			this.BalloonTip1.SetBalloonText(this.lblEnableStoreOnWTG, resources.GetString(App.ResourceStrings.GetString(7863)));
			this.lblEnableStoreOnWTG.Location = new System.Drawing.Point(158, 94);
			this.lblEnableStoreOnWTG.Name = App.ResourceStrings.GetString(7926);
			this.lblEnableStoreOnWTG.Size = new System.Drawing.Size(272, 19);
			this.lblEnableStoreOnWTG.TabIndex = 69;
			this.lblEnableStoreOnWTG.Text = App.ResourceStrings.GetString(7965);
			// 
			// lblDisableAutoDownload
			// 
			this.lblDisableAutoDownload.AutoSize = true;
			this.lblDisableAutoDownload.BackColor = System.Drawing.Color.Transparent;
			this.BalloonTip1.SetBalloonCaption(this.lblDisableAutoDownload, null);
			this.BalloonTip1.SetBalloonText(this.lblDisableAutoDownload, resources.GetString(App.ResourceStrings.GetString(8046)));
			this.lblDisableAutoDownload.Location = new System.Drawing.Point(158, 52);
			this.lblDisableAutoDownload.Name = App.ResourceStrings.GetString(8115);
			this.lblDisableAutoDownload.Size = new System.Drawing.Size(321, 19);
			this.lblDisableAutoDownload.TabIndex = 67;
			this.lblDisableAutoDownload.Text = App.ResourceStrings.GetString(8160);
			// 
			// sbEnableWindowsStoreOnWTG
			// 
			this.sbEnableWindowsStoreOnWTG.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square;
			this.sbEnableWindowsStoreOnWTG.Location = new System.Drawing.Point(70, 90);
			this.sbEnableWindowsStoreOnWTG.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			this.sbEnableWindowsStoreOnWTG.Name = App.ResourceStrings.GetString(8259);
			this.sbEnableWindowsStoreOnWTG.Size = new System.Drawing.Size(85, 30);
			this.sbEnableWindowsStoreOnWTG.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.sbEnableWindowsStoreOnWTG.TabIndex = 68;
			// 
			// sbDisableAutoDownload
			// 
			this.sbDisableAutoDownload.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square;
			this.sbDisableAutoDownload.Location = new System.Drawing.Point(70, 47);
			this.sbDisableAutoDownload.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			this.sbDisableAutoDownload.Name = App.ResourceStrings.GetString(8310);
			this.sbDisableAutoDownload.Size = new System.Drawing.Size(85, 30);
			this.sbDisableAutoDownload.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.sbDisableAutoDownload.TabIndex = 66;
			// 
			// UCTweakAppStore
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.BackColor = System.Drawing.Color.White;
			this.Controls.Add(this.lblRemoveWindowsStore);
			this.Controls.Add(this.sbRemoveWindowsStore);
			this.Controls.Add(this.grbWinStore);
			this.Controls.Add(this.btxOK);
			this.Controls.Add(this.btxRestore);
			this.Controls.Add(this.btxBack);
			this.Font = new System.Drawing.Font(App.ResourceStrings.GetString(985), 10.5F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
			this.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			this.Name = App.ResourceStrings.GetString(8353);
			this.Size = new System.Drawing.Size(768, 465);
			this.grbWinStore.ResumeLayout(false);
			this.grbWinStore.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();
		}

		internal virtual FolderBrowserDialog FolderBrowserDialog1
		{
			get
			{
				return this._FolderBrowserDialog1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._FolderBrowserDialog1 = value;
			}
		}

		internal virtual DevComponents.DotNetBar.ButtonX btxBack
		{
			get
			{
				return this._btxBack;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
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

		internal virtual DevComponents.DotNetBar.ButtonX btxRestore
		{
			get
			{
				return this._btxRestore;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btxRestore_Click;
				if (this._btxRestore != null)
				{
					this._btxRestore.Click -= eventHandler;
				}
				this._btxRestore = value;
				if (this._btxRestore != null)
				{
					this._btxRestore.Click += eventHandler;
				}
			}
		}

		internal virtual DevComponents.DotNetBar.ButtonX btxOK
		{
			get
			{
				return this._btxOK;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btxOK_Click;
				if (this._btxOK != null)
				{
					this._btxOK.Click -= eventHandler;
				}
				this._btxOK = value;
				if (this._btxOK != null)
				{
					this._btxOK.Click += eventHandler;
				}
			}
		}

		internal virtual Label lblRemoveWindowsStore
		{
			get
			{
				return this._lblRemoveWindowsStore;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblRemoveWindowsStore = value;
			}
		}

		internal virtual DevComponents.DotNetBar.Controls.SwitchButton sbRemoveWindowsStore
		{
			get
			{
				return this._sbRemoveWindowsStore;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = sbRemoveWindowsStore_ValueChanged;
				if (this._sbRemoveWindowsStore != null)
				{
					this._sbRemoveWindowsStore.ValueChanged -= eventHandler;
				}
				this._sbRemoveWindowsStore = value;
				if (this._sbRemoveWindowsStore != null)
				{
					this._sbRemoveWindowsStore.ValueChanged += eventHandler;
				}
			}
		}

		internal virtual GroupBox grbWinStore
		{
			get
			{
				return this._grbWinStore;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._grbWinStore = value;
			}
		}

		internal virtual Label lblEnableStoreOnWTG
		{
			get
			{
				return this._lblEnableStoreOnWTG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblEnableStoreOnWTG = value;
			}
		}

		internal virtual Label lblDisableAutoDownload
		{
			get
			{
				return this._lblDisableAutoDownload;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblDisableAutoDownload = value;
			}
		}

		internal virtual DevComponents.DotNetBar.Controls.SwitchButton sbEnableWindowsStoreOnWTG
		{
			get
			{
				return this._sbEnableWindowsStoreOnWTG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sbEnableWindowsStoreOnWTG = value;
			}
		}

		internal virtual DevComponents.DotNetBar.Controls.SwitchButton sbDisableAutoDownload
		{
			get
			{
				return this._sbDisableAutoDownload;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sbDisableAutoDownload = value;
			}
		}

		internal virtual DevComponents.DotNetBar.BalloonTip BalloonTip1
		{
			get
			{
				return this._BalloonTip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._BalloonTip1 = value;
			}
		}
	}
}
