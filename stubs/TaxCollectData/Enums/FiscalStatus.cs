// Stands in for the tax web service SDK's enum of a fiscal memory's state (TaxCollectData.Library.Enums).
namespace TaxCollectData.Library.Enums
{
    public enum FiscalStatus
    {
        Inactive = 0,
        Active = 1,
    }
}
