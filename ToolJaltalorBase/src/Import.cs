namespace ToolJaltalorBase.Import
{
    /// <summary>
    /// Kinds of the Form3 preview panels; the values are Form1's panel numbers (setDispPnl).
    /// </summary>
    public enum _frmKind : short
    {
        frmKind_trimingImg = 2,
        frmKind_Color = 3,
        frmKind_Gray = 4
    }
}
