// Stand-in for the Excel automation library (Microsoft.Office.Interop.Excel): the Xl* constants
// that 001_COMERCIAL passes, with the values of Excel's object model.
namespace Microsoft.Office.Interop.Excel
{
    public enum XlBorderWeight
    {
        xlHairline = 1,
        xlThin = 2,
        xlThick = 4,
        xlMedium = -4138
    }

    public enum XlColorIndex
    {
        xlColorIndexAutomatic = -4105,
        xlColorIndexNone = -4142
    }

    public enum XlHAlign
    {
        xlHAlignCenter = -4108,
        xlHAlignLeft = -4131,
        xlHAlignFill = 5
    }

    public enum XlPasteType
    {
        xlPasteAll = -4104,
        xlPasteFormats = -4122,
        xlPasteValues = -4163,
        xlPasteValuesAndNumberFormats = 12
    }

    public enum XlPasteSpecialOperation
    {
        xlPasteSpecialOperationNone = -4142
    }
}
