/*
 * Copies caller-supplied session settings into static fields of ModInventory, replacing any
 * earlier values.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace Inventory_Stocks
{
    public class ClsInventory
    {
        /// <summary>
        /// Callers pass arguments by position, and the order is salesman, cost center, then
        /// warehouse IDs, unlike the assignment order below.
        /// </summary>
        public void Setvalues(string ConStringR, string UserIDR, string BranchIDR, string FinancialIDR, string FYearR, 
            string currentLanguageR, string UserNameEnterR, string SalesmanIDR, string CostCenterIDR, string WarehouseIDR,
            string BranchFromIDR, string WarehouseFromIDR,string BraCode)
        {
            //Setting Values to Modules ProPerties
            ModInventory.SqlConstring = ConStringR;
            ModInventory.UserLoginID = UserIDR;
            ModInventory.BranchID = BranchIDR;
            ModInventory.FinancialID = FinancialIDR;
            // This VB conversion accepts "True"/"False" or numeric text such as "0"; other text
            // throws InvalidCastException after the earlier fields are already set.
            ModInventory.FYear = Conversions.ToBoolean(FYearR);
            ModInventory.currentLanguage = currentLanguageR;
            ModInventory.UserNameEnter = UserNameEnterR;
            ModInventory.WarehousePosID = WarehouseIDR;
            ModInventory.CostCenterPosID = CostCenterIDR;
            ModInventory.SalesmanPosID = SalesmanIDR;
            ModInventory.BranchFromPosID = BranchFromIDR;
            ModInventory.WarehouseFromPosID = WarehouseFromIDR;
            ModInventory.BranchCodeNo = BraCode;
        }
    }
}
