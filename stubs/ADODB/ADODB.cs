// Stand-in for the ADO interop assembly (ADODB), which no package registry serves. It holds only
// the types that AcReport.IAcRecordset names; no member of them is used, so they stay empty.
namespace ADODB
{
    public interface _Recordset { }
    public interface Recordset : _Recordset { }
    public interface Properties { }
    public interface Fields { }

    public enum PositionEnum { }
    public enum CursorTypeEnum { }
    public enum LockTypeEnum { }
    public enum AffectEnum { }
    public enum EditModeEnum { }
    public enum CursorLocationEnum { }
    public enum CursorOptionEnum { }
    public enum MarshalOptionsEnum { }
    public enum SearchDirectionEnum { }
    public enum PersistFormatEnum { }
    public enum StringFormatEnum { }
    public enum CompareEnum { }
    public enum ResyncEnum { }
    public enum SeekEnum { }
}
