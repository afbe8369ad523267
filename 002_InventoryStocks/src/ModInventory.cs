namespace Inventory_Stocks
{
    /// <summary>
    /// The values that ClsInventory.Setvalues receives from the login and main windows, shared by
    /// every class of this part.
    /// </summary>
    internal static class ModInventory
    {
        public static string SqlConstring = "";
        public static string UserLoginID = "";
        public static string BranchID = "";
        public static string FinancialID = "";
        public static bool FYear = false;
        public static string currentLanguage = "";
        public static string UserNameEnter = "";
        public static string WarehousePosID = "";
        public static string CostCenterPosID = "";
        public static string SalesmanPosID = "";
        public static string BranchFromPosID = "";
        public static string WarehouseFromPosID = "";
        public static string BranchCodeNo = "";
    }
}
