// Stand-in for DevExpress written for this project: DevExpress.DataAccess (+ .Sql). The designer's
// query description is only stored: every caller gives the report a DataTable before printing, so a
// report still holding its SqlDataSource prints no data rows and connects to nothing.
using System.Collections.Generic;
using System.ComponentModel;

namespace DevExpress.DataAccess
{
    public abstract class DataComponentBase : Component
    {
        public string Name { get; set; } = "";
    }
}

namespace DevExpress.DataAccess.Sql
{
    public class SqlDataSource : DataComponentBase
    {
        public SqlDataSource() { }
        public SqlDataSource(IContainer container) { container?.Add(this); }
        public string ConnectionName { get; set; } = "";
        public List<SqlQuery> Queries { get; } = new List<SqlQuery>();
        public string ResultSchemaSerializable { get; set; }
    }

    public abstract class SqlQuery
    {
        public string Name { get; set; } = "";
    }

    public class SelectQuery : SqlQuery
    {
        public List<ColumnBase> Columns { get; } = new List<ColumnBase>();
        public List<Table> Tables { get; } = new List<Table>();
    }

    public class TableQuery : SqlQuery
    {
        public List<TableInfo> Tables { get; } = new List<TableInfo>();
    }

    public class TableInfo
    {
        public string Name { get; set; } = "";
        public List<ColumnInfo> SelectedColumns { get; } = new List<ColumnInfo>();
    }

    public class ColumnInfo
    {
        public string Name { get; set; } = "";
    }

    public class Table
    {
        public string Name { get; set; } = "";
    }

    public abstract class ExpressionBase { }

    public class ColumnExpression : ExpressionBase
    {
        public string ColumnName { get; set; } = "";
        public Table Table { get; set; }
    }

    public abstract class ColumnBase { }

    public class Column : ColumnBase
    {
        public ExpressionBase Expression { get; set; }
    }
}
