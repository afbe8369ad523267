using System;
using System.Data.SqlClient;
using System.Drawing;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace Inventory_Account
{
	[Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public class FrmMainIcons : Form
	{
		static System.Collections.Generic.List<System.WeakReference> __ENCList = new System.Collections.Generic.List<System.WeakReference>();
		public FrmMainIcons() : base()
		{
			this.Shown += this.FrmMainIcons_Shown;
			Load += FrmMainIcons_Load;
			__ENCAddToList(this);
			clsmain = new Classes.ClsClasses();
			ClsPer = new Classes.ClsPermissions();
			SiteNo = "0";
			PerNo = "0";
			InitializeComponent();
		}
		
		[System.Diagnostics.DebuggerNonUserCode()]
		private static void __ENCAddToList(object value)
		{
			lock (__ENCList)
			{
				if (__ENCList.Count == __ENCList.Capacity)
				{
					int j = 0;
					int loopTo = __ENCList.Count - 1;
					for (int i = 0; i <= loopTo; i++)
					{
						var w = __ENCList[i];
						// If this weak reference is still alive, then add it
						// to the new list. Otherwise discard it.
						if (w.IsAlive)
						{
							if (i != j)
								__ENCList[j] = __ENCList[i];
							j = checked(j + 1);
						}
					}

					__ENCList.RemoveRange(j, checked(__ENCList.Count - j));
					__ENCList.Capacity = __ENCList.Count;
				}

				__ENCList.Add(new System.WeakReference(RuntimeHelpers.GetObjectValue(value)));
			}
		}
		

		//Form overrides dispose to clean up the component list.
		[System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components is object)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}
		
		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;

		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
			var resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmMainIcons));
			Label3 = new Label();
			Label1 = new Label();
			Label2 = new Label();
			Panel1 = new Panel();
			C0 = new Button();
			CB = new Button();
			CC = new Button();
			C1 = new Button();
			C2 = new Button();
			C3 = new Button();
			C4 = new Button();
			C5 = new Button();
			C6 = new Button();
			C7 = new Button();
			C8 = new Button();
			C9 = new Button();
			TxtTableNo = new TextBox();
			LblTritle = new Label();
			BtnReturnSalesInvoice = new Button();
			BtnPaymentSiteNo = new Button();
			BtnClose = new Button();
			BtnReportSalesInvoice = new Button();
			BtnDep = new Button();
			BtnSite = new Button();
			BtnNotes = new Button();
			BtnUsers = new Button();
			BtnCompanyInf = new Button();
			BtnEmployee = new Button();
			BtnReportTransferSite = new Button();
			BtnReportNetwork = new Button();
			BtnItems = new Button();
			FrmLocalOrderPos = new Button();
			BtnOrderGroup = new Button();
			BtnExitUser = new Button();
			FrmTransferSites = new Button();
			BtnGroups = new Button();
			BtnExitSystem = new Button();
			FrmReturnSalesInvoicePos = new Button();
			FrmSalesInvoicePos = new Button();
			FrmBookingCustomer = new Button();
			BtnReportOutOrder = new Button();
			BtnUnit = new Button();
			BtnPrinterCashier = new Button();
			BtnDriver = new Button();
			BtnReportSalesStat = new Button();
			BtnReportReturnOrder = new Button();
			BtnOptions = new Button();
			BtnReportCashierTotal = new Button();
			BtnPlanSite = new Button();
			BtnScreenOrder = new Button();
			LblNameUser = new Label();
			LblDateTime = new Label();
			Panel1.SuspendLayout();
			SuspendLayout();
			resources.ApplyResources(Label3, "Label3");
			Label3.BackColor = Color.FromArgb(128, 64, 0);
			Label3.BorderStyle = BorderStyle.FixedSingle;
			Label3.Name = "Label3";
			resources.ApplyResources(Label1, "Label1");
			Label1.BackColor = Color.FromArgb(128, 64, 0);
			Label1.BorderStyle = BorderStyle.FixedSingle;
			Label1.Name = "Label1";
			resources.ApplyResources(Label2, "Label2");
			Label2.BackColor = Color.FromArgb(128, 64, 0);
			Label2.BorderStyle = BorderStyle.FixedSingle;
			Label2.ForeColor = Color.FromArgb(128, 64, 0);
			Label2.Name = "Label2";
			resources.ApplyResources(Panel1, "Panel1");
			Panel1.BackColor = Color.FromArgb(64, 64, 64);
			Panel1.BorderStyle = BorderStyle.Fixed3D;
			Panel1.Controls.Add(C0);
			Panel1.Controls.Add(CB);
			Panel1.Controls.Add(CC);
			Panel1.Controls.Add(C1);
			Panel1.Controls.Add(C2);
			Panel1.Controls.Add(C3);
			Panel1.Controls.Add(C4);
			Panel1.Controls.Add(C5);
			Panel1.Controls.Add(C6);
			Panel1.Controls.Add(C7);
			Panel1.Controls.Add(C8);
			Panel1.Controls.Add(C9);
			Panel1.Controls.Add(TxtTableNo);
			Panel1.Name = "Panel1";
			resources.ApplyResources(C0, "C0");
			C0.BackColor = Color.FromArgb(224, 224, 224);
			C0.ForeColor = Color.FromArgb(64, 64, 64);
			C0.Name = "C0";
			C0.UseVisualStyleBackColor = false;
			resources.ApplyResources(CB, "CB");
			CB.BackColor = Color.FromArgb(224, 224, 224);
			CB.ForeColor = Color.FromArgb(64, 64, 64);
			CB.Name = "CB";
			CB.UseVisualStyleBackColor = false;
			resources.ApplyResources(CC, "CC");
			CC.BackColor = Color.FromArgb(224, 224, 224);
			CC.ForeColor = Color.FromArgb(64, 64, 64);
			CC.Name = "CC";
			CC.UseVisualStyleBackColor = false;
			resources.ApplyResources(C1, "C1");
			C1.BackColor = Color.FromArgb(224, 224, 224);
			C1.ForeColor = Color.FromArgb(64, 64, 64);
			C1.Name = "C1";
			C1.UseVisualStyleBackColor = false;
			resources.ApplyResources(C2, "C2");
			C2.BackColor = Color.FromArgb(224, 224, 224);
			C2.ForeColor = Color.FromArgb(64, 64, 64);
			C2.Name = "C2";
			C2.UseVisualStyleBackColor = false;
			resources.ApplyResources(C3, "C3");
			C3.BackColor = Color.FromArgb(224, 224, 224);
			C3.ForeColor = Color.FromArgb(64, 64, 64);
			C3.Name = "C3";
			C3.UseVisualStyleBackColor = false;
			resources.ApplyResources(C4, "C4");
			C4.BackColor = Color.FromArgb(224, 224, 224);
			C4.ForeColor = Color.FromArgb(64, 64, 64);
			C4.Name = "C4";
			C4.UseVisualStyleBackColor = false;
			resources.ApplyResources(C5, "C5");
			C5.BackColor = Color.FromArgb(224, 224, 224);
			C5.ForeColor = Color.FromArgb(64, 64, 64);
			C5.Name = "C5";
			C5.UseVisualStyleBackColor = false;
			resources.ApplyResources(C6, "C6");
			C6.BackColor = Color.FromArgb(224, 224, 224);
			C6.ForeColor = Color.FromArgb(64, 64, 64);
			C6.Name = "C6";
			C6.UseVisualStyleBackColor = false;
			resources.ApplyResources(C7, "C7");
			C7.BackColor = Color.FromArgb(224, 224, 224);
			C7.ForeColor = Color.FromArgb(64, 64, 64);
			C7.Name = "C7";
			C7.UseVisualStyleBackColor = false;
			resources.ApplyResources(C8, "C8");
			C8.BackColor = Color.FromArgb(224, 224, 224);
			C8.ForeColor = Color.FromArgb(64, 64, 64);
			C8.Name = "C8";
			C8.UseVisualStyleBackColor = false;
			resources.ApplyResources(C9, "C9");
			C9.BackColor = Color.FromArgb(224, 224, 224);
			C9.ForeColor = Color.FromArgb(64, 64, 64);
			C9.Name = "C9";
			C9.UseVisualStyleBackColor = false;
			resources.ApplyResources(TxtTableNo, "TxtTableNo");
			TxtTableNo.BackColor = SystemColors.InactiveBorder;
			TxtTableNo.BorderStyle = BorderStyle.FixedSingle;
			TxtTableNo.ForeColor = Color.FromArgb(192, 0, 0);
			TxtTableNo.Name = "TxtTableNo";
			resources.ApplyResources(LblTritle, "LblTritle");
			LblTritle.BackColor = Color.Transparent;
			LblTritle.BorderStyle = BorderStyle.FixedSingle;
			LblTritle.ForeColor = Color.FromArgb(128, 64, 0);
			LblTritle.Name = "LblTritle";
			LblTritle.Tag = "";
			resources.ApplyResources(BtnReturnSalesInvoice, "BtnReturnSalesInvoice");
			BtnReturnSalesInvoice.BackColor = SystemColors.Control;
			BtnReturnSalesInvoice.Cursor = Cursors.Hand;
			BtnReturnSalesInvoice.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReturnSalesInvoice.Image = Inventory_Account.My.Resources.Resources.POS31;
			BtnReturnSalesInvoice.Name = "BtnReturnSalesInvoice";
			BtnReturnSalesInvoice.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnPaymentSiteNo, "BtnPaymentSiteNo");
			BtnPaymentSiteNo.BackColor = SystemColors.Control;
			BtnPaymentSiteNo.Cursor = Cursors.Hand;
			BtnPaymentSiteNo.ForeColor = Color.FromArgb(128, 64, 0);
			BtnPaymentSiteNo.Image = Inventory_Account.My.Resources.Resources.POS13;
			BtnPaymentSiteNo.Name = "BtnPaymentSiteNo";
			BtnPaymentSiteNo.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnClose, "BtnClose");
			BtnClose.BackColor = Color.Transparent;
			BtnClose.Cursor = Cursors.Hand;
			BtnClose.ForeColor = Color.FromArgb(128, 64, 0);
			BtnClose.Image = Inventory_Account.My.Resources.Resources.delete_32x32;
			BtnClose.Name = "BtnClose";
			BtnClose.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnReportSalesInvoice, "BtnReportSalesInvoice");
			BtnReportSalesInvoice.BackColor = SystemColors.Control;
			BtnReportSalesInvoice.Cursor = Cursors.Hand;
			BtnReportSalesInvoice.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReportSalesInvoice.Image = Inventory_Account.My.Resources.Resources.POS8;
			BtnReportSalesInvoice.Name = "BtnReportSalesInvoice";
			BtnReportSalesInvoice.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnDep, "BtnDep");
			BtnDep.BackColor = SystemColors.Control;
			BtnDep.Cursor = Cursors.Hand;
			BtnDep.ForeColor = Color.FromArgb(128, 64, 0);
			BtnDep.Image = Inventory_Account.My.Resources.Resources.POS29;
			BtnDep.Name = "BtnDep";
			BtnDep.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnSite, "BtnSite");
			BtnSite.BackColor = SystemColors.Control;
			BtnSite.Cursor = Cursors.Hand;
			BtnSite.ForeColor = Color.FromArgb(128, 64, 0);
			BtnSite.Image = Inventory_Account.My.Resources.Resources.POS25;
			BtnSite.Name = "BtnSite";
			BtnSite.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnNotes, "BtnNotes");
			BtnNotes.BackColor = SystemColors.Control;
			BtnNotes.Cursor = Cursors.Hand;
			BtnNotes.ForeColor = Color.FromArgb(128, 64, 0);
			BtnNotes.Image = Inventory_Account.My.Resources.Resources.POS12;
			BtnNotes.Name = "BtnNotes";
			BtnNotes.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnUsers, "BtnUsers");
			BtnUsers.BackColor = SystemColors.Control;
			BtnUsers.Cursor = Cursors.Hand;
			BtnUsers.ForeColor = Color.FromArgb(128, 64, 0);
			BtnUsers.Image = Inventory_Account.My.Resources.Resources.POS11;
			BtnUsers.Name = "BtnUsers";
			BtnUsers.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnCompanyInf, "BtnCompanyInf");
			BtnCompanyInf.BackColor = SystemColors.Control;
			BtnCompanyInf.Cursor = Cursors.Hand;
			BtnCompanyInf.ForeColor = Color.FromArgb(128, 64, 0);
			BtnCompanyInf.Image = Inventory_Account.My.Resources.Resources.POS14;
			BtnCompanyInf.Name = "BtnCompanyInf";
			BtnCompanyInf.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnEmployee, "BtnEmployee");
			BtnEmployee.BackColor = SystemColors.Control;
			BtnEmployee.Cursor = Cursors.Hand;
			BtnEmployee.ForeColor = Color.FromArgb(128, 64, 0);
			BtnEmployee.Image = Inventory_Account.My.Resources.Resources.POS27;
			BtnEmployee.Name = "BtnEmployee";
			BtnEmployee.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnReportTransferSite, "BtnReportTransferSite");
			BtnReportTransferSite.BackColor = SystemColors.Control;
			BtnReportTransferSite.Cursor = Cursors.Hand;
			BtnReportTransferSite.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReportTransferSite.Image = Inventory_Account.My.Resources.Resources.POS26;
			BtnReportTransferSite.Name = "BtnReportTransferSite";
			BtnReportTransferSite.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnReportNetwork, "BtnReportNetwork");
			BtnReportNetwork.BackColor = SystemColors.Control;
			BtnReportNetwork.Cursor = Cursors.Hand;
			BtnReportNetwork.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReportNetwork.Image = Inventory_Account.My.Resources.Resources.POS3;
			BtnReportNetwork.Name = "BtnReportNetwork";
			BtnReportNetwork.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnItems, "BtnItems");
			BtnItems.BackColor = SystemColors.Control;
			BtnItems.Cursor = Cursors.Hand;
			BtnItems.ForeColor = Color.FromArgb(128, 64, 0);
			BtnItems.Image = Inventory_Account.My.Resources.Resources.POS7;
			BtnItems.Name = "BtnItems";
			BtnItems.UseVisualStyleBackColor = false;
			resources.ApplyResources(FrmLocalOrderPos, "FrmLocalOrderPos");
			FrmLocalOrderPos.BackColor = SystemColors.Control;
			FrmLocalOrderPos.Cursor = Cursors.Hand;
			FrmLocalOrderPos.ForeColor = Color.FromArgb(128, 64, 0);
			FrmLocalOrderPos.Image = Inventory_Account.My.Resources.Resources.POS19;
			FrmLocalOrderPos.Name = "FrmLocalOrderPos";
			FrmLocalOrderPos.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnOrderGroup, "BtnOrderGroup");
			BtnOrderGroup.BackColor = SystemColors.Control;
			BtnOrderGroup.Cursor = Cursors.Hand;
			BtnOrderGroup.ForeColor = Color.FromArgb(128, 64, 0);
			BtnOrderGroup.Image = Inventory_Account.My.Resources.Resources.POS9;
			BtnOrderGroup.Name = "BtnOrderGroup";
			BtnOrderGroup.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnExitUser, "BtnExitUser");
			BtnExitUser.BackColor = SystemColors.Control;
			BtnExitUser.Cursor = Cursors.Hand;
			BtnExitUser.ForeColor = Color.FromArgb(128, 64, 0);
			BtnExitUser.Image = Inventory_Account.My.Resources.Resources.POS5;
			BtnExitUser.Name = "BtnExitUser";
			BtnExitUser.UseVisualStyleBackColor = false;
			resources.ApplyResources(FrmTransferSites, "FrmTransferSites");
			FrmTransferSites.BackColor = SystemColors.Control;
			FrmTransferSites.Cursor = Cursors.Hand;
			FrmTransferSites.ForeColor = Color.FromArgb(128, 64, 0);
			FrmTransferSites.Image = Inventory_Account.My.Resources.Resources.POS18;
			FrmTransferSites.Name = "FrmTransferSites";
			FrmTransferSites.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnGroups, "BtnGroups");
			BtnGroups.BackColor = SystemColors.Control;
			BtnGroups.Cursor = Cursors.Hand;
			BtnGroups.ForeColor = Color.FromArgb(128, 64, 0);
			BtnGroups.Image = Inventory_Account.My.Resources.Resources.POS30;
			BtnGroups.Name = "BtnGroups";
			BtnGroups.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnExitSystem, "BtnExitSystem");
			BtnExitSystem.BackColor = SystemColors.Control;
			BtnExitSystem.Cursor = Cursors.Hand;
			BtnExitSystem.ForeColor = Color.FromArgb(128, 64, 0);
			BtnExitSystem.Image = Inventory_Account.My.Resources.Resources.POS22;
			BtnExitSystem.Name = "BtnExitSystem";
			BtnExitSystem.UseVisualStyleBackColor = false;
			resources.ApplyResources(FrmReturnSalesInvoicePos, "FrmReturnSalesInvoicePos");
			FrmReturnSalesInvoicePos.BackColor = SystemColors.Control;
			FrmReturnSalesInvoicePos.Cursor = Cursors.Hand;
			FrmReturnSalesInvoicePos.ForeColor = Color.FromArgb(128, 64, 0);
			FrmReturnSalesInvoicePos.Image = Inventory_Account.My.Resources.Resources.POS20;
			FrmReturnSalesInvoicePos.Name = "FrmReturnSalesInvoicePos";
			FrmReturnSalesInvoicePos.UseVisualStyleBackColor = false;
			resources.ApplyResources(FrmSalesInvoicePos, "FrmSalesInvoicePos");
			FrmSalesInvoicePos.BackColor = SystemColors.Control;
			FrmSalesInvoicePos.Cursor = Cursors.Hand;
			FrmSalesInvoicePos.ForeColor = Color.FromArgb(128, 64, 0);
			FrmSalesInvoicePos.Image = Inventory_Account.My.Resources.Resources.POS21;
			FrmSalesInvoicePos.Name = "FrmSalesInvoicePos";
			FrmSalesInvoicePos.UseVisualStyleBackColor = false;
			resources.ApplyResources(FrmBookingCustomer, "FrmBookingCustomer");
			FrmBookingCustomer.BackColor = SystemColors.Control;
			FrmBookingCustomer.Cursor = Cursors.Hand;
			FrmBookingCustomer.ForeColor = Color.FromArgb(128, 64, 0);
			FrmBookingCustomer.Image = Inventory_Account.My.Resources.Resources.POS10;
			FrmBookingCustomer.Name = "FrmBookingCustomer";
			FrmBookingCustomer.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnReportOutOrder, "BtnReportOutOrder");
			BtnReportOutOrder.BackColor = SystemColors.Control;
			BtnReportOutOrder.Cursor = Cursors.Hand;
			BtnReportOutOrder.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReportOutOrder.Image = Inventory_Account.My.Resources.Resources.POS4;
			BtnReportOutOrder.Name = "BtnReportOutOrder";
			BtnReportOutOrder.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnUnit, "BtnUnit");
			BtnUnit.BackColor = SystemColors.Control;
			BtnUnit.Cursor = Cursors.Hand;
			BtnUnit.ForeColor = Color.FromArgb(128, 64, 0);
			BtnUnit.Image = Inventory_Account.My.Resources.Resources.POS24;
			BtnUnit.Name = "BtnUnit";
			BtnUnit.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnPrinterCashier, "BtnPrinterCashier");
			BtnPrinterCashier.BackColor = SystemColors.Control;
			BtnPrinterCashier.Cursor = Cursors.Hand;
			BtnPrinterCashier.ForeColor = Color.FromArgb(128, 64, 0);
			BtnPrinterCashier.Image = Inventory_Account.My.Resources.Resources.POS23;
			BtnPrinterCashier.Name = "BtnPrinterCashier";
			BtnPrinterCashier.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnDriver, "BtnDriver");
			BtnDriver.BackColor = SystemColors.Control;
			BtnDriver.Cursor = Cursors.Hand;
			BtnDriver.ForeColor = Color.FromArgb(128, 64, 0);
			BtnDriver.Image = Inventory_Account.My.Resources.Resources.POS1;
			BtnDriver.Name = "BtnDriver";
			BtnDriver.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnReportSalesStat, "BtnReportSalesStat");
			BtnReportSalesStat.BackColor = SystemColors.Control;
			BtnReportSalesStat.Cursor = Cursors.Hand;
			BtnReportSalesStat.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReportSalesStat.Image = Inventory_Account.My.Resources.Resources.POS17;
			BtnReportSalesStat.Name = "BtnReportSalesStat";
			BtnReportSalesStat.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnReportReturnOrder, "BtnReportReturnOrder");
			BtnReportReturnOrder.BackColor = SystemColors.Control;
			BtnReportReturnOrder.Cursor = Cursors.Hand;
			BtnReportReturnOrder.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReportReturnOrder.Image = Inventory_Account.My.Resources.Resources.POS28;
			BtnReportReturnOrder.Name = "BtnReportReturnOrder";
			BtnReportReturnOrder.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnOptions, "BtnOptions");
			BtnOptions.BackColor = SystemColors.Control;
			BtnOptions.Cursor = Cursors.Hand;
			BtnOptions.ForeColor = Color.FromArgb(128, 64, 0);
			BtnOptions.Image = Inventory_Account.My.Resources.Resources.POS2;
			BtnOptions.Name = "BtnOptions";
			BtnOptions.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnReportCashierTotal, "BtnReportCashierTotal");
			BtnReportCashierTotal.BackColor = SystemColors.Control;
			BtnReportCashierTotal.Cursor = Cursors.Hand;
			BtnReportCashierTotal.ForeColor = Color.FromArgb(128, 64, 0);
			BtnReportCashierTotal.Image = Inventory_Account.My.Resources.Resources.POS15;
			BtnReportCashierTotal.Name = "BtnReportCashierTotal";
			BtnReportCashierTotal.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnPlanSite, "BtnPlanSite");
			BtnPlanSite.BackColor = SystemColors.Control;
			BtnPlanSite.Cursor = Cursors.Hand;
			BtnPlanSite.ForeColor = Color.FromArgb(128, 64, 0);
			BtnPlanSite.Image = Inventory_Account.My.Resources.Resources.POS6;
			BtnPlanSite.Name = "BtnPlanSite";
			BtnPlanSite.UseVisualStyleBackColor = false;
			resources.ApplyResources(BtnScreenOrder, "BtnScreenOrder");
			BtnScreenOrder.BackColor = SystemColors.Control;
			BtnScreenOrder.Cursor = Cursors.Hand;
			BtnScreenOrder.ForeColor = Color.FromArgb(128, 64, 0);
			BtnScreenOrder.Image = Inventory_Account.My.Resources.Resources.POS16;
			BtnScreenOrder.Name = "BtnScreenOrder";
			BtnScreenOrder.UseVisualStyleBackColor = false;
			resources.ApplyResources(LblNameUser, "LblNameUser");
			LblNameUser.BackColor = Color.FromArgb(11, 67, 123);
			LblNameUser.ForeColor = Color.WhiteSmoke;
			LblNameUser.Name = "LblNameUser";
			LblNameUser.Tag = "";
			resources.ApplyResources(LblDateTime, "LblDateTime");
			LblDateTime.BackColor = Color.FromArgb(11, 67, 123);
			LblDateTime.ForeColor = Color.WhiteSmoke;
			LblDateTime.Name = "LblDateTime";
			LblDateTime.Tag = "";
			resources.ApplyResources(this, "$this");
			AutoScaleMode = AutoScaleMode.Font;
			BackColor = Color.WhiteSmoke;
			Controls.Add(LblDateTime);
			Controls.Add(LblNameUser);
			Controls.Add(BtnPaymentSiteNo);
			Controls.Add(LblTritle);
			Controls.Add(Panel1);
			Controls.Add(BtnClose);
			Controls.Add(Label2);
			Controls.Add(Label1);
			Controls.Add(BtnReturnSalesInvoice);
			Controls.Add(BtnReportSalesInvoice);
			Controls.Add(BtnDep);
			Controls.Add(BtnSite);
			Controls.Add(BtnNotes);
			Controls.Add(BtnUsers);
			Controls.Add(BtnCompanyInf);
			Controls.Add(BtnEmployee);
			Controls.Add(BtnReportTransferSite);
			Controls.Add(BtnReportNetwork);
			Controls.Add(BtnItems);
			Controls.Add(FrmLocalOrderPos);
			Controls.Add(BtnOrderGroup);
			Controls.Add(BtnExitUser);
			Controls.Add(FrmTransferSites);
			Controls.Add(BtnGroups);
			Controls.Add(BtnExitSystem);
			Controls.Add(FrmReturnSalesInvoicePos);
			Controls.Add(FrmSalesInvoicePos);
			Controls.Add(FrmBookingCustomer);
			Controls.Add(BtnReportOutOrder);
			Controls.Add(BtnUnit);
			Controls.Add(BtnPrinterCashier);
			Controls.Add(BtnDriver);
			Controls.Add(BtnReportSalesStat);
			Controls.Add(BtnReportReturnOrder);
			Controls.Add(BtnOptions);
			Controls.Add(Label3);
			Controls.Add(BtnReportCashierTotal);
			Controls.Add(BtnPlanSite);
			Controls.Add(BtnScreenOrder);
			FormBorderStyle = FormBorderStyle.None;
			Name = "FrmMainIcons";
			ShowIcon = false;
			Panel1.ResumeLayout(false);
			Panel1.PerformLayout();
			ResumeLayout(false);
		}

		internal virtual Button BtnReportCashierTotal
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReportCashierTotal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReportCashierTotalBtnPurchaseReturn_Click;
				if (_BtnReportCashierTotal is object)
				{
					_BtnReportCashierTotal.Click -= obj;
				}

				_BtnReportCashierTotal = value;
				if (_BtnReportCashierTotal is object)
				{
					_BtnReportCashierTotal.Click += obj;
				}
			}
		}

		private Button _BtnReportCashierTotal;
		internal virtual Button BtnPlanSite
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnPlanSite;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnPlanSite_Click;
				if (_BtnPlanSite is object)
				{
					_BtnPlanSite.Click -= obj;
				}

				_BtnPlanSite = value;
				if (_BtnPlanSite is object)
				{
					_BtnPlanSite.Click += obj;
				}
			}
		}

		private Button _BtnPlanSite;
		internal virtual Button BtnScreenOrder
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnScreenOrder;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnScreenOrder_Click;
				if (_BtnScreenOrder is object)
				{
					_BtnScreenOrder.Click -= obj;
				}

				_BtnScreenOrder = value;
				if (_BtnScreenOrder is object)
				{
					_BtnScreenOrder.Click += obj;
				}
			}
		}

		private Button _BtnScreenOrder;
		internal virtual Label Label3
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _Label3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label3 = value;
			}
		}

		private Label _Label3;
		internal virtual Button BtnOptions
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnOptions;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnOptions_Click;
				if (_BtnOptions is object)
				{
					_BtnOptions.Click -= obj;
				}

				_BtnOptions = value;
				if (_BtnOptions is object)
				{
					_BtnOptions.Click += obj;
				}
			}
		}

		private Button _BtnOptions;
		internal virtual Button BtnReportReturnOrder
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReportReturnOrder;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReportReturnOrder_Click;
				if (_BtnReportReturnOrder is object)
				{
					_BtnReportReturnOrder.Click -= obj;
				}

				_BtnReportReturnOrder = value;
				if (_BtnReportReturnOrder is object)
				{
					_BtnReportReturnOrder.Click += obj;
				}
			}
		}

		private Button _BtnReportReturnOrder;
		internal virtual Button BtnReportSalesStat
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReportSalesStat;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReportSalesStat_Click;
				if (_BtnReportSalesStat is object)
				{
					_BtnReportSalesStat.Click -= obj;
				}

				_BtnReportSalesStat = value;
				if (_BtnReportSalesStat is object)
				{
					_BtnReportSalesStat.Click += obj;
				}
			}
		}

		private Button _BtnReportSalesStat;
		internal virtual Button BtnDriver
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnDriver;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnDriver_Click;
				if (_BtnDriver is object)
				{
					_BtnDriver.Click -= obj;
				}

				_BtnDriver = value;
				if (_BtnDriver is object)
				{
					_BtnDriver.Click += obj;
				}
			}
		}

		private Button _BtnDriver;
		internal virtual Button BtnUnit
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnUnit;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnUnit_Click;
				if (_BtnUnit is object)
				{
					_BtnUnit.Click -= obj;
				}

				_BtnUnit = value;
				if (_BtnUnit is object)
				{
					_BtnUnit.Click += obj;
				}
			}
		}

		private Button _BtnUnit;
		internal virtual Button BtnPrinterCashier
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnPrinterCashier;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnPrinterCashier_Click;
				if (_BtnPrinterCashier is object)
				{
					_BtnPrinterCashier.Click -= obj;
				}

				_BtnPrinterCashier = value;
				if (_BtnPrinterCashier is object)
				{
					_BtnPrinterCashier.Click += obj;
				}
			}
		}

		private Button _BtnPrinterCashier;
		internal virtual Button BtnExitSystem
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnExitSystem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnExitSystem_Click;
				if (_BtnExitSystem is object)
				{
					_BtnExitSystem.Click -= obj;
				}

				_BtnExitSystem = value;
				if (_BtnExitSystem is object)
				{
					_BtnExitSystem.Click += obj;
				}
			}
		}

		private Button _BtnExitSystem;
		internal virtual Button FrmReturnSalesInvoicePos
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _FrmReturnSalesInvoicePos;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = FrmReturnSalesInvoicePos_Click;
				if (_FrmReturnSalesInvoicePos is object)
				{
					_FrmReturnSalesInvoicePos.Click -= obj;
				}

				_FrmReturnSalesInvoicePos = value;
				if (_FrmReturnSalesInvoicePos is object)
				{
					_FrmReturnSalesInvoicePos.Click += obj;
				}
			}
		}

		private Button _FrmReturnSalesInvoicePos;
		internal virtual Button FrmSalesInvoicePos
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _FrmSalesInvoicePos;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = FrmSalesInvoicePos_Click;
				if (_FrmSalesInvoicePos is object)
				{
					_FrmSalesInvoicePos.Click -= obj;
				}

				_FrmSalesInvoicePos = value;
				if (_FrmSalesInvoicePos is object)
				{
					_FrmSalesInvoicePos.Click += obj;
				}
			}
		}

		private Button _FrmSalesInvoicePos;
		internal virtual Button FrmBookingCustomer
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _FrmBookingCustomer;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = FrmBookingCustomer_Click;
				if (_FrmBookingCustomer is object)
				{
					_FrmBookingCustomer.Click -= obj;
				}

				_FrmBookingCustomer = value;
				if (_FrmBookingCustomer is object)
				{
					_FrmBookingCustomer.Click += obj;
				}
			}
		}

		private Button _FrmBookingCustomer;
		internal virtual Button BtnReportOutOrder
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReportOutOrder;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReportOutOrder_Click;
				if (_BtnReportOutOrder is object)
				{
					_BtnReportOutOrder.Click -= obj;
				}

				_BtnReportOutOrder = value;
				if (_BtnReportOutOrder is object)
				{
					_BtnReportOutOrder.Click += obj;
				}
			}
		}

		private Button _BtnReportOutOrder;
		internal virtual Button BtnGroups
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnGroups;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnGroups_Click;
				if (_BtnGroups is object)
				{
					_BtnGroups.Click -= obj;
				}

				_BtnGroups = value;
				if (_BtnGroups is object)
				{
					_BtnGroups.Click += obj;
				}
			}
		}

		private Button _BtnGroups;
		internal virtual Button BtnOrderGroup
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnOrderGroup;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnOrderGroup_Click;
				if (_BtnOrderGroup is object)
				{
					_BtnOrderGroup.Click -= obj;
				}

				_BtnOrderGroup = value;
				if (_BtnOrderGroup is object)
				{
					_BtnOrderGroup.Click += obj;
				}
			}
		}

		private Button _BtnOrderGroup;
		internal virtual Button BtnExitUser
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnExitUser;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnExitUser_Click;
				if (_BtnExitUser is object)
				{
					_BtnExitUser.Click -= obj;
				}

				_BtnExitUser = value;
				if (_BtnExitUser is object)
				{
					_BtnExitUser.Click += obj;
				}
			}
		}

		private Button _BtnExitUser;
		internal virtual Button FrmTransferSites
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _FrmTransferSites;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = FrmTransferSites_Click;
				if (_FrmTransferSites is object)
				{
					_FrmTransferSites.Click -= obj;
				}

				_FrmTransferSites = value;
				if (_FrmTransferSites is object)
				{
					_FrmTransferSites.Click += obj;
				}
			}
		}

		private Button _FrmTransferSites;
		internal virtual Button FrmLocalOrderPos
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _FrmLocalOrderPos;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = FrmLocalOrderPos_Click;
				if (_FrmLocalOrderPos is object)
				{
					_FrmLocalOrderPos.Click -= obj;
				}

				_FrmLocalOrderPos = value;
				if (_FrmLocalOrderPos is object)
				{
					_FrmLocalOrderPos.Click += obj;
				}
			}
		}

		private Button _FrmLocalOrderPos;
		internal virtual Button BtnItems
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnItems;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnItems_Click;
				if (_BtnItems is object)
				{
					_BtnItems.Click -= obj;
				}

				_BtnItems = value;
				if (_BtnItems is object)
				{
					_BtnItems.Click += obj;
				}
			}
		}

		private Button _BtnItems;
		internal virtual Button BtnReportNetwork
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReportNetwork;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReportNetwork_Click;
				if (_BtnReportNetwork is object)
				{
					_BtnReportNetwork.Click -= obj;
				}

				_BtnReportNetwork = value;
				if (_BtnReportNetwork is object)
				{
					_BtnReportNetwork.Click += obj;
				}
			}
		}

		private Button _BtnReportNetwork;
		internal virtual Button BtnReportTransferSite
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReportTransferSite;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReportTransferSite_Click;
				if (_BtnReportTransferSite is object)
				{
					_BtnReportTransferSite.Click -= obj;
				}

				_BtnReportTransferSite = value;
				if (_BtnReportTransferSite is object)
				{
					_BtnReportTransferSite.Click += obj;
				}
			}
		}

		private Button _BtnReportTransferSite;
		internal virtual Button BtnEmployee
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnEmployee;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnEmployee_Click;
				if (_BtnEmployee is object)
				{
					_BtnEmployee.Click -= obj;
				}

				_BtnEmployee = value;
				if (_BtnEmployee is object)
				{
					_BtnEmployee.Click += obj;
				}
			}
		}

		private Button _BtnEmployee;
		internal virtual Button BtnUsers
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnUsers;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnUsers_Click;
				if (_BtnUsers is object)
				{
					_BtnUsers.Click -= obj;
				}

				_BtnUsers = value;
				if (_BtnUsers is object)
				{
					_BtnUsers.Click += obj;
				}
			}
		}

		private Button _BtnUsers;
		internal virtual Button BtnCompanyInf
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnCompanyInf;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnCompanyInf_Click;
				if (_BtnCompanyInf is object)
				{
					_BtnCompanyInf.Click -= obj;
				}

				_BtnCompanyInf = value;
				if (_BtnCompanyInf is object)
				{
					_BtnCompanyInf.Click += obj;
				}
			}
		}

		private Button _BtnCompanyInf;
		internal virtual Button BtnNotes
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnNotes;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnNotes_Click;
				if (_BtnNotes is object)
				{
					_BtnNotes.Click -= obj;
				}

				_BtnNotes = value;
				if (_BtnNotes is object)
				{
					_BtnNotes.Click += obj;
				}
			}
		}

		private Button _BtnNotes;
		internal virtual Button BtnSite
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnSite;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnSite_Click;
				if (_BtnSite is object)
				{
					_BtnSite.Click -= obj;
				}

				_BtnSite = value;
				if (_BtnSite is object)
				{
					_BtnSite.Click += obj;
				}
			}
		}

		private Button _BtnSite;
		internal virtual Button BtnDep
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnDep;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnDep_Click;
				if (_BtnDep is object)
				{
					_BtnDep.Click -= obj;
				}

				_BtnDep = value;
				if (_BtnDep is object)
				{
					_BtnDep.Click += obj;
				}
			}
		}

		private Button _BtnDep;
		internal virtual Button BtnReportSalesInvoice
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReportSalesInvoice;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReportSalesInvoice_Click;
				if (_BtnReportSalesInvoice is object)
				{
					_BtnReportSalesInvoice.Click -= obj;
				}

				_BtnReportSalesInvoice = value;
				if (_BtnReportSalesInvoice is object)
				{
					_BtnReportSalesInvoice.Click += obj;
				}
			}
		}

		private Button _BtnReportSalesInvoice;
		internal virtual Button BtnReturnSalesInvoice
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnReturnSalesInvoice;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnReturnSalesInvoice_Click;
				if (_BtnReturnSalesInvoice is object)
				{
					_BtnReturnSalesInvoice.Click -= obj;
				}

				_BtnReturnSalesInvoice = value;
				if (_BtnReturnSalesInvoice is object)
				{
					_BtnReturnSalesInvoice.Click += obj;
				}
			}
		}

		private Button _BtnReturnSalesInvoice;
		internal virtual Label Label1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _Label1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label1 = value;
			}
		}

		private Label _Label1;
		internal virtual Label Label2
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _Label2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		private Label _Label2;
		internal virtual Button BtnClose
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnClose;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnClose_Click;
				if (_BtnClose is object)
				{
					_BtnClose.Click -= obj;
				}

				_BtnClose = value;
				if (_BtnClose is object)
				{
					_BtnClose.Click += obj;
				}
			}
		}

		private Button _BtnClose;
		internal virtual Panel Panel1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _Panel1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}

		private Panel _Panel1;
		internal virtual Button C0
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C0;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C0_Click;
				if (_C0 is object)
				{
					_C0.Click -= obj;
				}

				_C0 = value;
				if (_C0 is object)
				{
					_C0.Click += obj;
				}
			}
		}

		private Button _C0;
		internal virtual Button CB
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _CB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = CB_Click;
				if (_CB is object)
				{
					_CB.Click -= obj;
				}

				_CB = value;
				if (_CB is object)
				{
					_CB.Click += obj;
				}
			}
		}

		private Button _CB;
		internal virtual Button CC
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _CC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = CC_Click;
				if (_CC is object)
				{
					_CC.Click -= obj;
				}

				_CC = value;
				if (_CC is object)
				{
					_CC.Click += obj;
				}
			}
		}

		private Button _CC;
		internal virtual Button C1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C1_Click;
				if (_C1 is object)
				{
					_C1.Click -= obj;
				}

				_C1 = value;
				if (_C1 is object)
				{
					_C1.Click += obj;
				}
			}
		}

		private Button _C1;
		internal virtual Button C2
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C2_Click;
				if (_C2 is object)
				{
					_C2.Click -= obj;
				}

				_C2 = value;
				if (_C2 is object)
				{
					_C2.Click += obj;
				}
			}
		}

		private Button _C2;
		internal virtual Button C3
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C3_Click;
				if (_C3 is object)
				{
					_C3.Click -= obj;
				}

				_C3 = value;
				if (_C3 is object)
				{
					_C3.Click += obj;
				}
			}
		}

		private Button _C3;
		internal virtual Button C4
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C4_Click;
				if (_C4 is object)
				{
					_C4.Click -= obj;
				}

				_C4 = value;
				if (_C4 is object)
				{
					_C4.Click += obj;
				}
			}
		}

		private Button _C4;
		internal virtual Button C5
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C5_Click;
				if (_C5 is object)
				{
					_C5.Click -= obj;
				}

				_C5 = value;
				if (_C5 is object)
				{
					_C5.Click += obj;
				}
			}
		}

		private Button _C5;
		internal virtual Button C6
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C6;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C6_Click;
				if (_C6 is object)
				{
					_C6.Click -= obj;
				}

				_C6 = value;
				if (_C6 is object)
				{
					_C6.Click += obj;
				}
			}
		}

		private Button _C6;
		internal virtual Button C7
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C7_Click;
				if (_C7 is object)
				{
					_C7.Click -= obj;
				}

				_C7 = value;
				if (_C7 is object)
				{
					_C7.Click += obj;
				}
			}
		}

		private Button _C7;
		internal virtual Button C8
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C8_Click;
				if (_C8 is object)
				{
					_C8.Click -= obj;
				}

				_C8 = value;
				if (_C8 is object)
				{
					_C8.Click += obj;
				}
			}
		}

		private Button _C8;
		internal virtual Button C9
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _C9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = C9_Click;
				if (_C9 is object)
				{
					_C9.Click -= obj;
				}

				_C9 = value;
				if (_C9 is object)
				{
					_C9.Click += obj;
				}
			}
		}

		private Button _C9;
		internal virtual TextBox TxtTableNo
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _TxtTableNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TxtTableNo = value;
			}
		}

		private TextBox _TxtTableNo;
		internal virtual Label LblTritle
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _LblTritle;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_LblTritle = value;
			}
		}

		private Label _LblTritle;
		internal virtual Button BtnPaymentSiteNo
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _BtnPaymentSiteNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = BtnPaymentSiteNo_Click;
				if (_BtnPaymentSiteNo is object)
				{
					_BtnPaymentSiteNo.Click -= obj;
				}

				_BtnPaymentSiteNo = value;
				if (_BtnPaymentSiteNo is object)
				{
					_BtnPaymentSiteNo.Click += obj;
				}
			}
		}

		private Button _BtnPaymentSiteNo;
		internal virtual Label LblNameUser
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _LblNameUser;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_LblNameUser = value;
			}
		}

		private Label _LblNameUser;
		internal virtual Label LblDateTime
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			get
			{
				return _LblDateTime;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_LblDateTime = value;
			}
		}

		private Label _LblDateTime;
		private Classes.ClsClasses clsmain;
		private Classes.ClsPermissions ClsPer;
		private string SiteNo;
		private string PerNo;
		private void SetThisFormPermissions()
		{
			FrmLocalOrderPos.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("563"));
			FrmSalesInvoicePos.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("588"));
			FrmReturnSalesInvoicePos.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("591"));
			FrmBookingCustomer.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("555"));
			FrmTransferSites.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("619"));
			BtnCompanyInf.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("9"));
			BtnOptions.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("8"));
			BtnPrinterCashier.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("613"));
			BtnGroups.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("21"));
			BtnItems.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("22"));
			BtnUnit.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("20"));
			BtnUsers.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("14"));
			BtnNotes.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("609"));
			BtnDep.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("547"));
			BtnSite.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("419"));
			BtnDriver.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("489"));
			BtnEmployee.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("39"));
			BtnScreenOrder.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("494"));
			BtnPlanSite.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("530"));
			BtnReportCashierTotal.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("348"));
			BtnReportNetwork.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("348"));
			BtnReportSalesInvoice.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("66"));
			BtnReturnSalesInvoice.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("67"));
			BtnReportSalesStat.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("552"));
			BtnReportOutOrder.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("488"));
			BtnReportTransferSite.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("619"));
			BtnReportReturnOrder.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("623"));
			BtnPaymentSiteNo.Enabled = ClsPer.HasPermission(ModInventory_Account.PermissionString, Convert.ToInt32("634"));
			if (Operators.ConditionalCompareObjectEqual(clsmain.GetEnter4("UsersData", "TypeUser", "UserID", ModInventory_Account.UserLoginID), 0, false))
				BtnOrderGroup.Enabled = true;
			else
			{
				BtnOrderGroup.Enabled = false;
			}
		}

		public void Min()
		{
			foreach (Form f1 in MdiChildren)
				f1.WindowState = FormWindowState.Minimized;
		}

		private bool ISMDIChiled(string MDIChildFromName)
		{
			foreach (var f in MdiChildren)
			{
				if (Versioned.TypeName(f).ToUpper() == MDIChildFromName.ToUpper())
				{
					f.Activate();
					if (f.WindowState == FormWindowState.Minimized)
						f.WindowState = FormWindowState.Normal;
					return true;
				}
			}
			return false;
		}

		private bool NOtOpen(string frm)
		{
			bool functionReturnValue = false;
			foreach (Form _MdiChild in MdiChildren)
			{
				if (Strings.UCase(_MdiChild.Name) == Strings.UCase(frm))
				{
					functionReturnValue = true;
					_MdiChild.BringToFront();
					break;
				}
			}
			return functionReturnValue;
		}

		private void BtnCompanyInf_Click(object sender, EventArgs e)
		{
			var c = new FrmSettingSetup();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnUsers_Click(object sender, EventArgs e)
		{
			var c = new FilesManager.FrmPermissionsUsers();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnSite_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmTables();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnNotes_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmJoinItems();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnGroups_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmGroups();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnItems_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmItems();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnUnit_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmUnits();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnDep_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmDepartements();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnReportOutOrder_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportOfClosePOS();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnReportTransferSite_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportOfTransferSites();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void FrmLocalOrderPos_Click(object sender, EventArgs e)
		{
			try
			{
				var c = new PointOfSales.FrmSalesInvoicesLocalPos();
				c.MdiParent = MdiParent;
				c.Width = Conversions.ToInteger(clsmain.GetSize());
				c.SitNo = TxtTableNo.Text;
				c.PerNo = Conversions.ToString(GetLastOrderInvoice());
				c.Show();
			}
			catch (Exception ex)
			{
			}
		}

		private void FrmSalesInvoicePos_Click(object sender, EventArgs e)
		{
			try
			{
				var c = new PointOfSales.FrmSalesInvoicesPos();
				c.MdiParent = MdiParent;
				c.Width = Conversions.ToInteger(clsmain.GetSize());
				c.SitNo = TxtTableNo.Text;
				c.PerNo = Conversions.ToString(GetLastOrderInvoice());
				c.Show();
			}
			catch (Exception ex)
			{
			}
		}

		private void FrmReturnSalesInvoicePos_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmSalesInvoicesReturnPos();
			c.MdiParent = MdiParent;
			c.Width = Conversions.ToInteger(clsmain.GetSize());
			c.Show();
		}

		private void BtnOptions_Click(object sender, EventArgs e)
		{
			var c = new SettingSystem.FrmOptionsSystem();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnDriver_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmCarsData();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnPrinterCashier_Click(object sender, EventArgs e)
		{
			SettingSystem.FrmSettingPrinter f = new SettingSystem.FrmSettingPrinter();
			f.MdiParent = this.MdiParent;
			f.Show();
		}

		private void BtnExitSystem_Click(object sender, EventArgs e)
		{
			Application.Exit();
		}

		public void CloseAllForms()
		{
			foreach (var f in MdiChildren)
				f.Close();
		}

		private void BtnExitUser_Click(object sender, EventArgs e)
		{
			Close();
			clsmain.GetSaveExit(Conversions.ToString(1));
		}

		private void BtnReportReturnOrder_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportReturnLocalOrder();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnReportSalesStat_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportStatisticsPOS();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnPlanSite_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmRoomsMap();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnReportNetwork_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportOfSalesInvoicesDetailsPayment();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnReportCashierTotalBtnPurchaseReturn_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportOfSalesInvoicesTotalPayment();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void FrmMainIcons_Shown(object sender, EventArgs e)
		{
			ModInventory_Account.PermissionString = Conversions.ToString(clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", ModInventory_Account.UserLoginID, "BranchID", ModInventory_Account.BranchID));
			SetThisFormPermissions();
			TxtTableNo.Focus();
		}

		protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
		{
			if (keyData == Keys.Escape)
				Close();
			return default;
		}

		private void BtnOrderGroup_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmGroupOrder();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnEmployee_Click(object sender, EventArgs e)
		{
			var c = new BasicData.FrmEmployee();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void FrmBookingCustomer_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmInvoiceJobOrder();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void FrmTransferSites_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmTransferSiteLocalPos();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnScreenOrder_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmRequstedScreen();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnReportSalesInvoice_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportOfSalesInvoices();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnReturnSalesInvoice_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmReportOfReturnSalesInvoices();
			c.MdiParent = MdiParent;
			c.Show();
		}

		private void BtnClose_Click(object sender, EventArgs e)
		{
			Close();
		}

		private void FrmMainIcons_Load(object sender, EventArgs e)
		{
			DateTime NowDateTime;
			NowDateTime = DateAndTime.Now;
			LblDateTime.Text = clsmain.ConvertDateCalendarG(NowDateTime) + "  \\|/  " + clsmain.ConvertDateCalendarH(NowDateTime);
			LblNameUser.Text = ModInventory_Account.BranchName + "  \\|/  " + ModInventory_Account.UserName;
			LblTritle.Text = clsmain.GetMsg("SiteNo");
		}

		private void C9_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C9.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C8_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C8.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C7_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C7.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C6_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C6.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C5_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C5.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C4_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C4.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C3_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C3.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C2_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C2.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C1_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C1.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void C0_Click(object sender, EventArgs e)
		{
			if (Strings.Len(TxtTableNo.Text) <= 5)
			{
				TxtTableNo.Text = TxtTableNo.Text + C0.Text;
			}
			else
			{
			}

			Interaction.Beep();
		}

		private void CB_Click(object sender, EventArgs e)
		{
			PerNo = "0";
			SiteNo = "0";
			LblTritle.Text = clsmain.GetMsg("SiteNo");
			TxtTableNo.Text = "";
			TxtTableNo.Focus();
		}

		private void CC_Click(object sender, EventArgs e)
		{
			TxtTableNo.Text = "";
			TxtTableNo.Focus();
		}

		public object GetLastOrderInvoice()
		{
			object functionReturnValue = default;
			try
			{
				functionReturnValue = 0;
				var cn = new SqlConnection();
				cn.ConnectionString = ModInventory_Account.Sqlconstring();
				cn.Open();
				var cmd = new SqlCommand();
				cmd.Connection = cn;
				cmd.CommandText = "Select Max(BonusPercent) as BonusPercent from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=29 and BookMark='True' and TablePosNo=@TablePosNo and TablePosNo<>0";
				cmd.Parameters.AddWithValue("@BranchID", ModInventory_Account.BranchID);
				cmd.Parameters.AddWithValue("@FinancialID", ModInventory_Account.FinicailID);
				cmd.Parameters.AddWithValue("@TablePosNo", TxtTableNo.Text);
				SqlDataReader rd = cmd.ExecuteReader();
				if (rd.Read())
					functionReturnValue = Conversion.Val(rd["BonusPercent"].ToString());
				rd.Close();
				cmd.Dispose();
				cn.Close();
				return functionReturnValue;
			}
			catch (Exception ex)
			{

				return functionReturnValue;
			}
		}

		private void BtnPaymentSiteNo_Click(object sender, EventArgs e)
		{
			var c = new PointOfSales.FrmEditPaymentSalesInovice();
			c.MdiParent = MdiParent;
			c.Show();
		}
	}
}
