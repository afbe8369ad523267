/*
 * Declares the window types the program opens. Each constructor sets the window's Name to its own
 * class name and its Text caption to an Arabic title followed by an English one after a dash, so
 * every window has a caption as soon as it is built. Three of them also take a mode and a document
 * number through GetTypeAddj, which the caller invokes after construction and before Show. Of
 * those three, only the adjustment window acts on the mode, by replacing its caption, and none of
 * them reads the document number.
 */
using System.Windows.Forms;

namespace Inventory_Stocks
{
    // Windows that the program opens and whose own code is not in the first commit: each is
    // an empty window named after its class, titled in Arabic and English, with the few members
    // that its callers set.
    public class FrmAllMovementItems : Form
    {
        /// <summary>
        /// Setting Name in the constructor makes it match the class name before the window is ever
        /// shown. This summary window and the next, by-branch window differ only in their Name and
        /// caption.
        /// </summary>
        public FrmAllMovementItems() { Name = "FrmAllMovementItems"; Text = "حركة الأصناف الإجمالية - Item Movement Summary"; }
    }
    public class FrmAllMovementItemsBranches : Form
    {
        public FrmAllMovementItemsBranches() { Name = "FrmAllMovementItemsBranches"; Text = "حركة الأصناف بالفروع - Item Movement by Branch"; }
    }
    public class FrmEditAdjustment : Form
    {
        /// <summary>
        /// This generic caption stays in place when GetTypeAddj is never called, or when it
        /// receives a mode other than "0" or "1".
        /// </summary>
        public FrmEditAdjustment() { Name = "FrmEditAdjustment"; Text = "التسوية المخزنية - Stock Adjustment"; }
        /// <summary>Mode "0" addition, "1" deduction; DocNo "" opens a new adjustment. Called before Show.</summary>
        public void GetTypeAddj(string TypeAddj, string DocNo)
        {
            // The two checks are independent but exclusive, since a string can equal at most one
            // of "0" and "1". For example, GetTypeAddj("1", "") skips this check and the next one
            // sets the Deduction caption, while GetTypeAddj("2", "7") changes nothing. DocNo is
            // accepted but not read here. Because Text is replaced each time, calling the method
            // again with the other mode overwrites the earlier caption.
            if (TypeAddj == "0") Text = "تسوية مخزنية بالإضافة - Stock Adjustment - Addition";
            if (TypeAddj == "1") Text = "تسوية مخزنية بالخصم - Stock Adjustment - Deduction";
        }
    }
    public class FrmEditMovementItems : Form
    {
        public FrmEditMovementItems() { Name = "FrmEditMovementItems"; Text = "صيانة حركة الأصناف - Item Movement Maintenance"; }
    }
    public class FrmEditPriceItems : Form
    {
        public FrmEditPriceItems() { Name = "FrmEditPriceItems"; Text = "تعديل أسعار الأصناف - Edit Item Prices"; }
    }
    /// <summary>
    /// This window and the next share the same base caption. They differ only in the detailed or
    /// summary marker in parentheses, which is all that tells them apart on screen.
    /// </summary>
    public class FrmInderxOfItems : Form
    {
        public FrmInderxOfItems() { Name = "FrmInderxOfItems"; Text = "فهرس الأصناف (تفصيلي) - Item Index (Detailed)"; }
    }
    public class FrmInderxOfItemsSum : Form
    {
        public FrmInderxOfItemsSum() { Name = "FrmInderxOfItemsSum"; Text = "فهرس الأصناف (إجمالي) - Item Index (Summary)"; }
    }
    public class FrmInventoryFirstStocks : Form
    {
        public FrmInventoryFirstStocks() { Name = "FrmInventoryFirstStocks"; Text = "بضاعة أول المدة - Opening Stock"; }
    }
    public class FrmInventoryPages : Form
    {
        public FrmInventoryPages() { Name = "FrmInventoryPages"; Text = "صفحات الجرد - Stock Count Sheets"; }
    }
    public class FrmInventoryStockBarcode : Form
    {
        public FrmInventoryStockBarcode() { Name = "FrmInventoryStockBarcode"; Text = "الجرد بالباركود - Barcode Stock Count"; }
    }
    public class FrmInventoryStocks : Form
    {
        public FrmInventoryStocks() { Name = "FrmInventoryStocks"; Text = "جرد المخزون - Stock Count"; }
    }
    public class FrmItemExpiredDate : Form
    {
        public FrmItemExpiredDate() { Name = "FrmItemExpiredDate"; Text = "صلاحية الأصناف - Item Expiry"; }
    }
    public class FrmItemStagnant : Form
    {
        public FrmItemStagnant() { Name = "FrmItemStagnant"; Text = "الأصناف الراكدة - Stagnant Items"; }
    }
    public class FrmManCostPriceItems : Form
    {
        public FrmManCostPriceItems() { Name = "FrmManCostPriceItems"; Text = "صيانة تكلفة الأصناف - Item Cost Maintenance"; }
    }
    public class FrmMantenPriceItems : Form
    {
        public FrmMantenPriceItems() { Name = "FrmMantenPriceItems"; Text = "صيانة تكلفة فواتير المبيعات - Sales Invoice Cost Maintenance"; }
    }
    public class FrmMovementItems : Form
    {
        public FrmMovementItems() { Name = "FrmMovementItems"; Text = "حركة الأصناف التفصيلية - Item Movement Details"; }
    }
    public class FrmMovementItemsCustomer : Form
    {
        public FrmMovementItemsCustomer() { Name = "FrmMovementItemsCustomer"; Text = "أصناف العملاء - Customer Items"; }
    }
    public class FrmMovementItemsCustomerOrProvider : Form
    {
        public FrmMovementItemsCustomerOrProvider() { Name = "FrmMovementItemsCustomerOrProvider"; Text = "حركة الأصناف للعملاء والموردين - Items by Customer and Supplier"; }
    }
    public class FrmMovementItemsOnly : Form
    {
        public FrmMovementItemsOnly() { Name = "FrmMovementItemsOnly"; Text = "كشف حركة صنف - Item Statement"; }
    }
    public class FrmMovementItemsProvider : Form
    {
        public FrmMovementItemsProvider() { Name = "FrmMovementItemsProvider"; Text = "أصناف الموردين - Supplier Items"; }
    }
    public class FrmReceivesBranches : Form
    {
        /// <summary>
        /// GetTypeAddj here has an empty body, so the window keeps this constructor's caption
        /// whatever mode and document number are passed. Callers can still use the same call shape
        /// as for the adjustment window.
        /// </summary>
        public FrmReceivesBranches() { Name = "FrmReceivesBranches"; Text = "استلام التحويلات - Receive Transfers"; }
        /// <summary>Mode "0" with DocNo "" (the menu): a new receipt, the window as it opens. Called before Show.</summary>
        public void GetTypeAddj(string TypeAddj, string DocNo) { }
    }
    public class FrmReportEditAdjustment : Form
    {
        public FrmReportEditAdjustment() { Name = "FrmReportEditAdjustment"; Text = "التسويات المخزنية - Stock Adjustments"; }
    }
    public class FrmReportItemsExport : Form
    {
        public FrmReportItemsExport() { Name = "FrmReportItemsExport"; Text = "تصدير الأصناف - Export Items"; }
    }
    public class FrmReportJoinItems : Form
    {
        public FrmReportJoinItems() { Name = "FrmReportJoinItems"; Text = "الأصناف المرتبطة - Linked Items"; }
    }
    /// <summary>
    /// This detailed report window and the summary one that follows pair their captions the same
    /// way as the two item-index windows, differing only in the parenthesized marker.
    /// </summary>
    public class FrmReportOfInventoryStocksDetails : Form
    {
        public FrmReportOfInventoryStocksDetails() { Name = "FrmReportOfInventoryStocksDetails"; Text = "تقارير الجرد (تفصيلي) - Stock Count Reports (Detailed)"; }
    }
    public class FrmReportOfInventroyStocks : Form
    {
        public FrmReportOfInventroyStocks() { Name = "FrmReportOfInventroyStocks"; Text = "تقارير الجرد (إجمالي) - Stock Count Reports (Summary)"; }
    }
    /// <summary>
    /// Its Arabic caption is the same as that of the receive-transfers window, so only the English
    /// part and the Name separate the two.
    /// </summary>
    public class FrmReportOfReceiveBranches : Form
    {
        public FrmReportOfReceiveBranches() { Name = "FrmReportOfReceiveBranches"; Text = "استلام التحويلات - Transfer Receipts"; }
    }
    public class FrmReportOfTransferBranches : Form
    {
        public FrmReportOfTransferBranches() { Name = "FrmReportOfTransferBranches"; Text = "التحويلات بين الفروع - Branch Transfers"; }
    }
    public class FrmReportOfTransferBranchesQuntirys : Form
    {
        public FrmReportOfTransferBranchesQuntirys() { Name = "FrmReportOfTransferBranchesQuntirys"; Text = "كميات التحويلات - Transferred Quantities"; }
    }
    public class FrmReportOutStocks : Form
    {
        public FrmReportOutStocks() { Name = "FrmReportOutStocks"; Text = "الصرف والتوريد - Goods Issues and Receipts"; }
    }
    public class FrmReportProdction : Form
    {
        public FrmReportProdction() { Name = "FrmReportProdction"; Text = "تقرير مكونات الأصناف - Item Components Report"; }
    }
    public class FrmReportProdctionTheory : Form
    {
        public FrmReportProdctionTheory() { Name = "FrmReportProdctionTheory"; Text = "الإنتاج النظري - Theoretical Production"; }
    }
    public class FrmSalemanIncomingStocks : Form
    {
        public FrmSalemanIncomingStocks() { Name = "FrmSalemanIncomingStocks"; Text = "صرف بضاعة - Goods Issue"; }
    }
    public class FrmSalemanOutStocks : Form
    {
        public FrmSalemanOutStocks() { Name = "FrmSalemanOutStocks"; Text = "توريد بضاعة - Goods Receipt"; }
    }
    public class FrmStockBranchBalance : Form
    {
        public FrmStockBranchBalance() { Name = "FrmStockBranchBalance"; Text = "أرصدة المخزون بالفروع - Stock Balances by Branch"; }
    }
    public class FrmStockInventory : Form
    {
        public FrmStockInventory() { Name = "FrmStockInventory"; Text = "الجرد الدوري - Periodic Stock Count"; }
    }
    public class FrmTransferBranches : Form
    {
        /// <summary>
        /// As with the receipt window, GetTypeAddj ignores its arguments. The menu's call with mode
        /// "0" and an empty DocNo therefore leaves the window exactly as this constructor built it.
        /// </summary>
        public FrmTransferBranches() { Name = "FrmTransferBranches"; Text = "تحويل بين الفروع - Transfer Between Branches"; }
        /// <summary>Mode "0" with DocNo "" (the menu): a new transfer, the window as it opens. Called before Show.</summary>
        public void GetTypeAddj(string TypeAddj, string DocNo) { }
    }
}
