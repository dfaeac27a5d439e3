// SQL Server stand-in (not the real server): turns one parsed T-SQL statement into SQLite SQL.
// The statement's own tokens are copied, and the nodes whose meaning differs on SQLite (TOP, '+' on
// text, schema names, T-SQL functions, CONVERT/CAST, dates compared with text, assignments into
// typed columns) are written anew.
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn;

sealed class Translator
{
    readonly Engine _e;
    readonly IList<TSqlParserToken> _tokens;
    readonly Dictionary<string, (object Value, string Type)> _vars;
    readonly Dictionary<int, List<TSqlFragment>> _rewrites = new();
    readonly HashSet<TSqlFragment> _active = new();
    // alias or table name -> (database, table), for the columns' declared types
    readonly Dictionary<string, (string Db, string Table)> _scope = new(StringComparer.OrdinalIgnoreCase);
    readonly Dictionary<string, List<(string Name, string Type, bool Identity)>> _columns = new(StringComparer.OrdinalIgnoreCase);
    public readonly HashSet<string> Variables = new(StringComparer.OrdinalIgnoreCase);

    public Translator(Engine e, IList<TSqlParserToken> tokens, Dictionary<string, (object, string)> vars)
    {
        _e = e; _tokens = tokens; _vars = vars;
    }

    static Exception Unsupported(string what) => new TsqlException(40000, $"{what} is not supported by the SQL Server stand-in.");

    // ---- collecting -------------------------------------------------------------------------

    sealed class Collector : TSqlFragmentVisitor
    {
        readonly Translator _t;
        public Collector(Translator t) { _t = t; }
        public override void Visit(TSqlFragment node)
        {
            switch (node)
            {
                case QuerySpecification q when q.TopRowFilter != null:
                case NamedTableReference: case SchemaObjectName: case BinaryExpression { BinaryExpressionType: BinaryExpressionType.Add or BinaryExpressionType.Subtract or BinaryExpressionType.Divide or BinaryExpressionType.Modulo }:
                case FunctionCall: case ConvertCall: case CastCall: case TryConvertCall: case TryCastCall: case IIfCall:
                case LeftFunctionCall: case RightFunctionCall: case GlobalVariableExpression: case ParameterlessCall:
                case BooleanComparisonExpression: case BooleanTernaryExpression: case SelectScalarExpression:
                case ColumnReferenceExpression { MultiPartIdentifier.Count: > 2 }:
                case InsertSpecification: case UpdateSpecification: case DeleteSpecification:
                case ExpressionWithSortOrder: case ExpressionGroupingSpecification: case InPredicate:
                    _t.Add(node); break;
            }
            if (node is VariableReference v) _t.Variables.Add(v.Name);
            if (node is NamedTableReference n)
            {
                string db = n.SchemaObject.DatabaseIdentifier?.Value, table = n.SchemaObject.BaseIdentifier.Value;
                _t._scope[n.Alias?.Value ?? table] = (db, table);
                _t._scope.TryAdd(table, (db, table));
            }
        }
    }

    void Add(TSqlFragment f)
    {
        if (f.FirstTokenIndex < 0) return;
        if (!_rewrites.TryGetValue(f.FirstTokenIndex, out var l)) _rewrites[f.FirstTokenIndex] = l = new();
        l.Add(f);
    }

    void Collect(TSqlFragment f)
    {
        if (_rewrites.Count == 0) f.Accept(new Collector(this));
    }

    // ---- emitting ---------------------------------------------------------------------------

    public string Sql(TSqlFragment statement) { Collect(statement); return Emit(statement); }

    public string Expression(TSqlFragment expression) { Collect(expression); return Emit(expression); }

    /// <summary>An IF's condition: the tokens after IF (an EXISTS predicate's span leaves out its keyword).</summary>
    public string Condition(IfStatement ifs) { Collect(ifs.Predicate); return Range(ifs.FirstTokenIndex + 1, ifs.Predicate.LastTokenIndex); }

    public string Emit(TSqlFragment f) => f == null ? "" : Range(f.FirstTokenIndex, f.LastTokenIndex);

    /// <summary>The tokens from s to e, with each rewritten node in between written anew.</summary>
    string Range(int s, int e)
    {
        var sb = new StringBuilder();
        for (int i = s; i <= e; i++)
        {
            TSqlFragment best = null;
            if (_rewrites.TryGetValue(i, out var list))
                foreach (var f in list)
                    if (!_active.Contains(f) && f.LastTokenIndex <= e && (best == null || f.LastTokenIndex > best.LastTokenIndex))
                        best = f;
            if (best != null)
            {
                _active.Add(best);
                try { sb.Append(' ').Append(Rewrite(best)).Append(' '); }
                finally { _active.Remove(best); }
                i = best.LastTokenIndex;
                continue;
            }
            sb.Append(Token(_tokens[i]));
        }
        return sb.ToString();
    }

    /// <summary>A node's own tokens with only its children rewritten.</summary>
    string Self(TSqlFragment f) => Range(f.FirstTokenIndex, f.LastTokenIndex);

    static string Token(TSqlParserToken k) => k.TokenType switch
    {
        TSqlTokenType.QuotedIdentifier when k.Text.StartsWith("[") => Quote(k.Text.Substring(1, k.Text.Length - 2).Replace("]]", "]")),
        TSqlTokenType.UnicodeStringLiteral => k.Text.Substring(1),
        TSqlTokenType.SingleLineComment => "\n",
        TSqlTokenType.MultilineComment => " ",
        TSqlTokenType.Semicolon => " ",
        TSqlTokenType.EndOfFile => "",
        _ => k.Text
    };

    public static string Quote(string name) => "\"" + name.Replace("\"", "\"\"") + "\"";

    public string Text(TSqlFragment f)
    {
        var sb = new StringBuilder();
        for (int i = f.FirstTokenIndex; i <= f.LastTokenIndex; i++) sb.Append(_tokens[i].Text);
        return sb.ToString();
    }

    public string TypeText(DataTypeReference d)
    {
        var sb = new StringBuilder();
        for (int i = d.FirstTokenIndex; i <= d.LastTokenIndex; i++)
        {
            var k = _tokens[i];
            if (k.TokenType == TSqlTokenType.WhiteSpace) continue;
            sb.Append(k.TokenType == TSqlTokenType.QuotedIdentifier ? k.Text.Trim('[', ']', '"') : k.Text);
        }
        string t = sb.ToString().ToLowerInvariant();
        return t.StartsWith("dbo.") ? t.Substring(4) : t;
    }

    static string Lit(string s) => "'" + s.Replace("'", "''") + "'";

    string Args(IEnumerable<ScalarExpression> args) => string.Join(", ", args.Select(Emit));

    string Rewrite(TSqlFragment f)
    {
        switch (f)
        {
            case QuerySpecification q:
            {
                var top = q.TopRowFilter;
                // TOP PERCENT and TOP WITH TIES throw here, although SQL Server runs both. A plain
                // TOP n is moved to a trailing LIMIT instead.
                if (top.Percent || top.WithTies) throw Unsupported("TOP PERCENT / WITH TIES");
                return Range(q.FirstTokenIndex, top.FirstTokenIndex - 1) + " " + Range(top.LastTokenIndex + 1, q.LastTokenIndex) + " LIMIT " + Emit(top.Expression);
            }
            case NamedTableReference n:
            {
                var o = n.SchemaObject;
                string schema = o.SchemaIdentifier?.Value?.ToLowerInvariant();
                string alias = Quote(n.Alias?.Value ?? o.BaseIdentifier.Value);
                string special = Special(schema, o.BaseIdentifier.Value.ToLowerInvariant());
                if (special != null) return "(" + special + ") AS " + alias;
                return TableName(o) + (n.Alias != null ? " AS " + alias : "");
            }
            case SchemaObjectName o: return TableName(o);
            case ColumnReferenceExpression c:
            {
                var ids = c.MultiPartIdentifier.Identifiers;
                return Quote(ids[ids.Count - 2].Value) + "." + Quote(ids[ids.Count - 1].Value);
            }
            case BinaryExpression b:
            {
                string lt = TypeOf(b.FirstExpression), rt = TypeOf(b.SecondExpression);
                string l = Emit(b.FirstExpression), r = Emit(b.SecondExpression);
                if (b.BinaryExpressionType is BinaryExpressionType.Divide or BinaryExpressionType.Modulo)
                    return (b.BinaryExpressionType == BinaryExpressionType.Divide ? "tsql_div(" : "tsql_mod(") + l + ", " + r + ")";
                if (b.BinaryExpressionType == BinaryExpressionType.Subtract)
                    return IsDate(lt) && !IsDate(rt) ? "tsql_add(" + l + ", -(" + r + "))" : "(" + l + " - " + r + ")";
                if (IsText(lt) && IsText(rt) || IsText(lt) && rt == null || lt == null && IsText(rt)) return "(" + l + " || " + r + ")";
                if (IsNumber(lt) && IsNumber(rt)) return "(" + l + " + " + r + ")";
                return "tsql_add(" + l + ", " + r + ")";
            }
            case FunctionCall fc: return Function(fc);
            case ConvertCall cv:
                return "tsql_convert(" + Lit(TypeText(cv.DataType)) + ", " + Emit(cv.Parameter) + ", " + (cv.Style != null ? Emit(cv.Style) : "NULL") + ", " + Lit(IsDate(TypeOf(cv.Parameter)) ? "date" : "") + ")";
            case TryConvertCall tcv:
                return "tsql_convert(" + Lit(TypeText(tcv.DataType)) + ", " + Emit(tcv.Parameter) + ", " + (tcv.Style != null ? Emit(tcv.Style) : "NULL") + ", " + Lit(IsDate(TypeOf(tcv.Parameter)) ? "date" : "") + ")";
            case CastCall cc:
                return "tsql_convert(" + Lit(TypeText(cc.DataType)) + ", " + Emit(cc.Parameter) + ", NULL, " + Lit(IsDate(TypeOf(cc.Parameter)) ? "date" : "") + ")";
            case TryCastCall tcc:
                return "tsql_convert(" + Lit(TypeText(tcc.DataType)) + ", " + Emit(tcc.Parameter) + ", NULL, " + Lit(IsDate(TypeOf(tcc.Parameter)) ? "date" : "") + ")";
            case IIfCall ii:
                return "(CASE WHEN " + Emit(ii.Predicate) + " THEN " + Emit(ii.ThenExpression) + " ELSE " + Emit(ii.ElseExpression) + " END)";
            case LeftFunctionCall lf: return "tsql_left(" + Args(lf.Parameters) + ")";
            case RightFunctionCall rf: return "tsql_right(" + Args(rf.Parameters) + ")";
            case ParameterlessCall pc:
                if (pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp) return "tsql_getdate()";
                // CURRENT_USER, USER, SESSION_USER and SYSTEM_USER always give the fixed text
                // 'dbo' here, whoever is connected. SQL Server returns the actual user or login
                // name.
                if (pc.ParameterlessCallType is ParameterlessCallType.CurrentUser or ParameterlessCallType.User or ParameterlessCallType.SessionUser or ParameterlessCallType.SystemUser) return "'dbo'";
                throw Unsupported(Text(pc));
            case GlobalVariableExpression g:
                switch (g.Name.ToUpperInvariant())
                {
                    // @@IDENTITY and SCOPE_IDENTITY both become SQLite's last_insert_rowid(). That
                    // is the rowid of the connection's latest insert into any table, identity
                    // column or not. SQL Server separates the two by scope and gives NULL when no
                    // identity value was made.
                    case "@@IDENTITY": return "last_insert_rowid()";
                    // SQLite's changes() counts only rows changed by the latest INSERT, UPDATE or
                    // DELETE. SQL Server's @@ROWCOUNT also counts the rows a SELECT returned, so
                    // after a SELECT the two differ.
                    case "@@ROWCOUNT": return "changes()";
                    case "@@SERVERNAME": return Lit(Catalog.ServerName);
                    // @@VERSION is a fixed line here, not the server's build text. @@SPID on the
                    // next line is always 1, where SQL Server gives each session its own id.
                    case "@@VERSION": return Lit("Microsoft SQL Server stand-in on SQLite");
                    case "@@SPID": return "1";
                    default: throw Unsupported(g.Name);
                }
            case BooleanComparisonExpression bc: return Comparison(bc);
            case BooleanTernaryExpression bt:
            {
                string a = Emit(bt.FirstExpression), b2 = Emit(bt.SecondExpression), c2 = Emit(bt.ThirdExpression);
                if (IsDate(TypeOf(bt.FirstExpression))) { b2 = "tsql_date(" + b2 + ")"; c2 = "tsql_date(" + c2 + ")"; }
                string op = bt.TernaryExpressionType == BooleanTernaryExpressionType.NotBetween ? " NOT BETWEEN " : " BETWEEN ";
                return a + op + b2 + " AND " + c2;
            }
            case SelectScalarExpression se:
                if (se.ColumnName != null && se.ColumnName.FirstTokenIndex >= 0 && se.ColumnName.FirstTokenIndex < se.Expression.FirstTokenIndex)
                    return Emit(se.Expression) + " AS " + Quote(se.ColumnName.Value);
                return Self(se);
            // Text that is not a plain column sorts, groups and matches without regard to case too.
            case ExpressionWithSortOrder so:
                return Caseless(so.Expression) + (so.SortOrder == SortOrder.Descending ? " DESC" : so.SortOrder == SortOrder.Ascending ? " ASC" : "");
            case ExpressionGroupingSpecification gs: return Caseless(gs.Expression);
            case InPredicate ip when ip.Subquery == null:
                return Caseless(ip.Expression) + (ip.NotDefined ? " NOT IN (" : " IN (") + Args(ip.Values) + ")";
            case InsertSpecification ins: return Insert(ins);
            case UpdateSpecification up: return Update(up);
            case DeleteSpecification del: return Delete(del);
        }
        return Self(f);
    }

    string Caseless(ScalarExpression e) =>
        e is not ColumnReferenceExpression && IsText(TypeOf(e)) ? "(" + Emit(e) + ") COLLATE TSQL" : Emit(e);

    /// <summary>The catalog views the program reads, as subqueries.</summary>
    string Special(string schema, string name)
    {
        if (schema == "information_schema" && name == "tables")
            return $"SELECT {Lit(_e.Database)} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name COLLATE TSQL AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%'";
        if (schema == "information_schema" && name == "columns")
            return $"SELECT {Lit(_e.Database)} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name COLLATE TSQL AS TABLE_NAME, p.name COLLATE TSQL AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, p.dflt_value AS COLUMN_DEFAULT, CASE p.\"notnull\" WHEN 1 THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, CASE WHEN instr(p.type, '(') > 0 THEN substr(p.type, 1, instr(p.type, '(') - 1) ELSE lower(p.type) END AS DATA_TYPE FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite%'";
        if (schema == "sys" && name == "databases" || schema == null && name == "sysdatabases")
        {
            var names = _e.Catalog.Names().ToList();
            return string.Join(" UNION ALL ", names.Select((n, i) => $"SELECT {Lit(n)} COLLATE TSQL AS name, {i + 1} AS database_id")) is var u && u != "" ? u : "SELECT NULL AS name, NULL AS database_id WHERE 0";
        }
        if (schema == "sys" && (name == "tables" || name == "objects") || schema == null && name == "sysobjects")
            return "SELECT name COLLATE TSQL AS name, rowid AS object_id, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS type, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS xtype FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%'";
        if (schema == "sys" || schema == "information_schema") throw Unsupported(schema + "." + name);
        return null;
    }

    /// <summary>A table's name on SQLite: the schema is dropped, another database is attached.</summary>
    public string TableName(SchemaObjectName o)
    {
        // Four-part names that go through a linked server throw here. SQL Server would route them
        // to that server.
        if (o.ServerIdentifier != null) throw Unsupported("A linked server name");
        string db = o.DatabaseIdentifier?.Value;
        string t = Quote(o.BaseIdentifier.Value);
        if (db == null || db.Equals(_e.Database, StringComparison.OrdinalIgnoreCase)) return t;
        return Quote(_e.Attach(db)) + "." + t;
    }

    string Function(FunctionCall f)
    {
        string name = f.FunctionName.Value.ToUpperInvariant();
        var a = f.Parameters;
        if (f.CallTarget != null) throw new TsqlException(4121, $"Cannot find either column \"{Text(f.CallTarget).TrimEnd('.')}\" or the user-defined function or aggregate \"{Text(f.CallTarget)}{f.FunctionName.Value}\", or the name is ambiguous.");
        // A function with an OVER clause is passed through as written. Its name is not checked or
        // translated, so a T-SQL-only windowed function reaches SQLite unchanged.
        if (f.OverClause != null) return Self(f);
        string Part(ScalarExpression e) => Lit(Text(e).Trim('[', ']', '\'').ToLowerInvariant());
        switch (name)
        {
            case "ISNULL": return "ifnull(" + Args(a) + ")";
            case "SCOPE_IDENTITY": return "last_insert_rowid()";
            case "NEWID": return "tsql_newid()";
            // GETUTCDATE becomes the same call as GETDATE and SYSDATETIME, so all three give one
            // value. SQL Server gives UTC for GETUTCDATE. TypeOf also types SYSDATETIME as
            // datetime, where SQL Server types it datetime2.
            case "GETDATE": case "SYSDATETIME": case "GETUTCDATE": return "tsql_getdate()";
            case "LEN": return "tsql_len(" + Args(a) + ")";
            case "STR": return "tsql_str(" + Args(a) + ")";
            case "PATINDEX": return "tsql_patindex(" + Args(a) + ")";
            case "CHARINDEX": return "tsql_charindex(" + Args(a) + ")";
            case "SUBSTRING": return "substr(" + Args(a) + ")";
            case "ROUND": return "tsql_round(" + Args(a) + ")";
            case "REPLICATE": return "tsql_replicate(" + Args(a) + ")";
            case "SPACE": return "tsql_space(" + Args(a) + ")";
            case "DATEADD": return "tsql_dateadd(" + Part(a[0]) + ", " + Emit(a[1]) + ", " + Emit(a[2]) + ")";
            case "DATEDIFF": return "tsql_datediff(" + Part(a[0]) + ", " + Emit(a[1]) + ", " + Emit(a[2]) + ")";
            case "DATEPART": return "tsql_datepart(" + Part(a[0]) + ", " + Emit(a[1]) + ")";
            case "YEAR": case "MONTH": case "DAY": return "tsql_datepart(" + Lit(name.ToLowerInvariant()) + ", " + Emit(a[0]) + ")";
            case "CONCAT": return "(" + string.Join(" || ", a.Select(x => "ifnull(" + Emit(x) + ", '')")) + ")";
            case "LTRIM": case "RTRIM": case "UPPER": case "LOWER": case "REPLACE": case "ABS": case "COUNT": case "SUM":
            case "MIN": case "MAX": case "COALESCE": case "NULLIF": case "COUNT_BIG": case "ROW_NUMBER": case "SIGN":
                return Self(f);
            case "AVG":
                return IsInteger(TypeOf(a[0])) ? "CAST(" + Self(f) + " AS INTEGER)" : Self(f);
            case "TRIM": return "trim(" + Args(a) + ", ' ')";
            case "FORMAT": return "tsql_format(" + Args(a) + ", " + Lit(IsDate(TypeOf(a[0])) ? "date" : "") + ")";
            case "CHAR": case "NCHAR": return "char(" + Args(a) + ")";
            case "ASCII": case "UNICODE": return "unicode(" + Args(a) + ")";
            // FLOOR and CEILING are cast to INTEGER, and TypeOf calls them int. SQL Server keeps
            // the argument's type, so FLOOR(2.5e0) is a float 2 there but an integer 2 here.
            case "FLOOR": return "CAST(floor(" + Args(a) + ") AS INTEGER)";
            case "CEILING": return "CAST(ceil(" + Args(a) + ") AS INTEGER)";
            // ISNUMERIC gives 1 only for text holding at least one digit and nothing but digits,
            // dots, plus and minus signs. So '1e5' or '$1' give 0 here, though SQL Server's
            // ISNUMERIC gives 1 for both.
            case "ISNUMERIC": return "(CASE WHEN trim(" + Emit(a[0]) + ") GLOB '*[0-9]*' AND trim(" + Emit(a[0]) + ") NOT GLOB '*[^0-9.+-]*' THEN 1 ELSE 0 END)";
            // DB_NAME ignores any argument and always names the current database. SQL Server's
            // DB_NAME(id) names the database with that id.
            case "DB_NAME": return Lit(_e.Database);
            case "OBJECT_ID":
            {
                // OBJECT_ID keeps only the last dotted part of its first argument and ignores any
                // second argument. It then looks the name up without regard to case in the main
                // database's sqlite_master. SQL Server resolves the schema and database parts too.
                string n = Text(a[0]).Trim('\'', 'N').Split('.').Last().Trim('[', ']');
                return "(SELECT rowid FROM sqlite_master WHERE name = " + Lit(n) + " COLLATE NOCASE)";
            }
            default:
                throw new TsqlException(195, $"'{f.FunctionName.Value}' is not a recognized built-in function name.");
        }
    }

    string Comparison(BooleanComparisonExpression bc)
    {
        string lt = TypeOf(bc.FirstExpression), rt = TypeOf(bc.SecondExpression);
        string l = Emit(bc.FirstExpression), r = Emit(bc.SecondExpression);
        if (IsDate(lt) && !IsDate(rt)) r = "tsql_date(" + r + ")";
        else if (IsDate(rt) && !IsDate(lt)) l = "tsql_date(" + l + ")";
        // Text against a number is converted to the number's type, as SQL Server's type precedence does.
        else if (IsNumber(lt) && IsText(rt)) r = "tsql_convert(" + Lit(NumberType(lt)) + ", " + r + ", NULL, '')";
        else if (IsText(lt) && IsNumber(rt)) l = "tsql_convert(" + Lit(NumberType(rt)) + ", " + l + ", NULL, '')";
        string op = bc.ComparisonType switch
        {
            BooleanComparisonType.Equals => "=", BooleanComparisonType.NotEqualToBrackets => "<>", BooleanComparisonType.NotEqualToExclamation => "<>",
            BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<", BooleanComparisonType.GreaterThanOrEqualTo => ">=",
            BooleanComparisonType.LessThanOrEqualTo => "<=", BooleanComparisonType.NotLessThan => ">=", BooleanComparisonType.NotGreaterThan => "<=",
            _ => throw Unsupported("This comparison")
        };
        if ((IsText(lt) || IsText(rt)) && !IsNumber(lt) && !IsNumber(rt) && !IsDate(lt) && !IsDate(rt))
            r = "(" + r + ") COLLATE TSQL";
        return l + " " + op + " " + r;
    }

    // ---- INSERT / UPDATE / DELETE -------------------------------------------------------------

    (string Db, string Table) Target(TableReference t)
    {
        if (t is NamedTableReference n)
        {
            var o = n.SchemaObject;
            if (o.SchemaIdentifier == null && o.DatabaseIdentifier == null && _scope.TryGetValue(o.BaseIdentifier.Value, out var s) && !s.Table.Equals(o.BaseIdentifier.Value, StringComparison.OrdinalIgnoreCase))
                return s;
            return (o.DatabaseIdentifier?.Value, o.BaseIdentifier.Value);
        }
        throw Unsupported("This target of INSERT, UPDATE or DELETE");
    }

    List<(string Name, string Type, bool Identity)> TableColumns(string db, string table)
    {
        string key = (db ?? "") + "." + table;
        if (!_columns.TryGetValue(key, out var cols))
        {
            cols = _e.Columns(table, db);
            _columns[key] = cols;
        }
        return cols;
    }

    string QTable((string Db, string Table) t) =>
        t.Db == null || t.Db.Equals(_e.Database, StringComparison.OrdinalIgnoreCase) ? Quote(t.Table) : Quote(_e.Attach(t.Db)) + "." + Quote(t.Table);

    string Assign(string type, string value) => type == null ? value : "tsql_assign(" + Lit(type) + ", " + value + ")";

    string Insert(InsertSpecification ins)
    {
        var target = Target(ins.Target);
        var all = TableColumns(target.Db, target.Table);
        if (all.Count == 0) throw new TsqlException(208, $"Invalid object name '{target.Table}'.");
        List<(string Name, string Type, bool Identity)> cols;
        if (ins.Columns.Count > 0)
        {
            cols = new();
            foreach (var c in ins.Columns)
            {
                string n = c.MultiPartIdentifier.Identifiers.Last().Value;
                var col = all.FirstOrDefault(x => x.Name.Equals(n, StringComparison.OrdinalIgnoreCase));
                if (col.Name == null) throw new TsqlException(207, $"Invalid column name '{n}'.");
                cols.Add(col);
            }
        }
        else cols = all.Where(c => !c.Identity).ToList();
        var sb = new StringBuilder("INSERT INTO ").Append(QTable(target)).Append(" (").Append(string.Join(", ", cols.Select(c => Quote(c.Name)))).Append(") ");
        switch (ins.InsertSource)
        {
            case ValuesInsertSource v when v.IsDefaultValues:
                return "INSERT INTO " + QTable(target) + " DEFAULT VALUES";
            case ValuesInsertSource v:
                sb.Append("VALUES ");
                sb.Append(string.Join(", ", v.RowValues.Select(row =>
                {
                    if (row.ColumnValues.Count != cols.Count)
                        throw ins.Columns.Count > 0
                            ? new TsqlException(row.ColumnValues.Count > cols.Count ? 110 : 109, row.ColumnValues.Count > cols.Count
                                ? "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement."
                                : "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.")
                            : new TsqlException(213, "Column name or number of supplied values does not match table definition.");
                    // A DEFAULT keyword inside a VALUES row throws here. SQL Server puts the
                    // column's default in its place.
                    return "(" + string.Join(", ", row.ColumnValues.Select((x, i) => x is DefaultLiteral ? throw Unsupported("DEFAULT in VALUES") : Assign(cols[i].Type, Emit(x)))) + ")";
                })));
                return sb.ToString();
            case SelectInsertSource s:
                // The selected values are converted into the columns' types, as on assignment.
                var names = cols.Select((c, i) => Quote("c" + i)).ToList();
                return sb.Append("WITH \"src\"(").Append(string.Join(", ", names)).Append(") AS (").Append(Emit(s.Select)).Append(") SELECT ")
                    .Append(string.Join(", ", cols.Select((c, i) => Assign(c.Type, names[i])))).Append(" FROM \"src\"").ToString();
            default:
                throw Unsupported("This INSERT source");
        }
    }

    string Update(UpdateSpecification up)
    {
        // UPDATE ... FROM and UPDATE TOP (n) both throw here. SQL Server accepts both. DELETE
        // below refuses the same two forms.
        if (up.FromClause != null) throw Unsupported("UPDATE with FROM");
        if (up.TopRowFilter != null) throw Unsupported("UPDATE TOP");
        var target = Target(up.Target);
        var all = TableColumns(target.Db, target.Table);
        if (all.Count == 0) throw new TsqlException(208, $"Invalid object name '{target.Table}'.");
        var sets = new List<string>();
        foreach (var sc in up.SetClauses)
        {
            if (sc is not AssignmentSetClause a || a.Column == null) throw Unsupported("This SET clause");
            string n = a.Column.MultiPartIdentifier.Identifiers.Last().Value;
            var col = all.FirstOrDefault(x => x.Name.Equals(n, StringComparison.OrdinalIgnoreCase));
            if (col.Name == null) throw new TsqlException(207, $"Invalid column name '{n}'.");
            string value = Emit(a.NewValue);
            value = a.AssignmentKind switch
            {
                AssignmentKind.Equals => value,
                AssignmentKind.AddEquals => IsText(col.Type) ? Quote(col.Name) + " || " + value : "tsql_add(" + Quote(col.Name) + ", " + value + ")",
                AssignmentKind.SubtractEquals => Quote(col.Name) + " - (" + value + ")",
                AssignmentKind.MultiplyEquals => Quote(col.Name) + " * (" + value + ")",
                AssignmentKind.DivideEquals => Quote(col.Name) + " / (" + value + ")",
                _ => throw Unsupported("This assignment")
            };
            sets.Add(Quote(col.Name) + " = " + Assign(col.Type, value));
        }
        return "UPDATE " + QTable(target) + " SET " + string.Join(", ", sets) + (up.WhereClause != null ? " " + Emit(up.WhereClause) : "");
    }

    string Delete(DeleteSpecification del)
    {
        if (del.FromClause != null) throw Unsupported("DELETE with FROM");
        if (del.TopRowFilter != null) throw Unsupported("DELETE TOP");
        var target = Target(del.Target);
        return "DELETE FROM " + QTable(target) + (del.WhereClause != null ? " " + Emit(del.WhereClause) : "");
    }

    public string SelectInto(SelectStatement sel)
    {
        Collect(sel);
        var into = sel.Into;
        // SELECT a INTO t FROM ... : the INTO clause's tokens are left out of the query.
        int s = into.FirstTokenIndex;
        while (s > 0 && _tokens[s - 1].TokenType is TSqlTokenType.WhiteSpace) s--;
        s -= 2;
        string query = Range(sel.QueryExpression.FirstTokenIndex, s) + " " + Range(into.LastTokenIndex + 1, sel.LastTokenIndex);
        string name = into.BaseIdentifier.Value;
        return "CREATE " + (name.StartsWith("#") ? "TEMP " : "") + "TABLE " + Quote(name) + " AS " + query;
    }

    // ---- DDL ----------------------------------------------------------------------------------

    public string CreateTable(CreateTableStatement ct)
    {
        Collect(ct);
        string name = ct.SchemaObjectName.BaseIdentifier.Value;
        var parts = new List<string>();
        string identity = ct.Definition.ColumnDefinitions.FirstOrDefault(cd => cd.IdentityOptions != null)?.ColumnIdentifier.Value;
        bool identityKey = ct.Definition.ColumnDefinitions.Any(cd => cd.IdentityOptions != null && cd.Constraints.Any(c => c is UniqueConstraintDefinition { IsPrimaryKey: true }))
            || ct.Definition.TableConstraints.Any(tc => tc is UniqueConstraintDefinition { IsPrimaryKey: true } u && u.Columns.Count == 1
                && u.Columns[0].Column.MultiPartIdentifier.Identifiers.Last().Value.Equals(identity, StringComparison.OrdinalIgnoreCase));
        foreach (var cd in ct.Definition.ColumnDefinitions)
            parts.Add(ColumnDefinition(cd) + (cd.IdentityOptions != null && !identityKey ? " " + IdentityMark : ""));
        foreach (var tc in ct.Definition.TableConstraints)
        {
            if (tc is UniqueConstraintDefinition u)
            {
                var cols = u.Columns.Select(c => c.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList();
                if (u.IsPrimaryKey && identity != null && cols.Count == 1 && cols[0].Equals(identity, StringComparison.OrdinalIgnoreCase)) continue;
                parts.Add((u.IsPrimaryKey ? "PRIMARY KEY (" : "UNIQUE (") + string.Join(", ", cols.Select(Quote)) + ")");
            }
            else if (tc is CheckConstraintDefinition ck) parts.Add("CHECK (" + Emit(ck.CheckCondition) + ")");
        }
        string table = ct.SchemaObjectName.DatabaseIdentifier != null ? TableName(ct.SchemaObjectName) : Quote(name);
        return "CREATE " + (name.StartsWith("#") ? "TEMP " : "") + "TABLE " + table + " (" + string.Join(", ", parts) + ")";
    }

    // An identity column is SQLite's INTEGER PRIMARY KEY; this mark says T-SQL named no key for it yet.
    const string IdentityMark = "/* IDENTITY */";

    static bool IsCharType(string t) => t.Contains("char") || t.Contains("text") || t == "sysname";

    string ColumnDefinition(ColumnDefinition cd)
    {
        string col = Quote(cd.ColumnIdentifier.Value);
        // Computed columns throw here, where SQL Server stores or evaluates them.
        if (cd.ComputedColumnExpression != null) throw Unsupported("A computed column");
        if (cd.IdentityOptions != null) return col + " INTEGER PRIMARY KEY AUTOINCREMENT";
        string type = TypeText(cd.DataType);
        // SQLite takes only numbers in a declared type's parentheses.
        var sb = new StringBuilder(col).Append(' ').Append(type.Replace("(max)", "(2147483647)"));
        if (IsCharType(type)) sb.Append(" COLLATE TSQL");
        foreach (var c in cd.Constraints)
        {
            switch (c)
            {
                case NullableConstraintDefinition n: if (!n.Nullable) sb.Append(" NOT NULL"); break;
                case UniqueConstraintDefinition u: sb.Append(u.IsPrimaryKey ? " PRIMARY KEY" : " UNIQUE"); break;
                case CheckConstraintDefinition ck: sb.Append(" CHECK (").Append(Emit(ck.CheckCondition)).Append(')'); break;
            }
        }
        if (cd.DefaultConstraint != null) sb.Append(" DEFAULT ").Append(DefaultValue(type, cd.DefaultConstraint.Expression));
        return sb.ToString();
    }

    /// <summary>A column default; a constant is stored already converted to the column's type.</summary>
    string DefaultValue(string type, ScalarExpression e)
    {
        while (e is ParenthesisExpression p) e = p.Expression;
        if (e is not Literal || e is NullLiteral) return "(" + Emit(e) + ")";
        object conv = Functions.Convert(type, e is StringLiteral s ? s.Value : (object)(e is IntegerLiteral il ? long.Parse(il.Value) : double.Parse(((Literal)e).Value, System.Globalization.CultureInfo.InvariantCulture)), 0, false, false, "mdy");
        return conv is string cs ? Lit(cs) : Convert.ToString(conv, System.Globalization.CultureInfo.InvariantCulture);
    }

    /// <summary>ALTER TABLE ... ADD: columns are added in place; a constraint (DEFAULT ... FOR, PRIMARY
    /// KEY, UNIQUE, CHECK) rebuilds the table with its definition changed, as SQLite cannot alter one.</summary>
    public List<string> AlterTableAdd(AlterTableAddTableElementStatement at)
    {
        Collect(at);
        var list = new List<string>();
        foreach (var cd in at.Definition.ColumnDefinitions)
            list.Add("ALTER TABLE " + TableName(at.SchemaObjectName) + " ADD COLUMN " + ColumnDefinition(cd));
        if (at.Definition.TableConstraints.Count == 0) return list;
        if (at.SchemaObjectName.DatabaseIdentifier != null) throw Unsupported("ALTER TABLE ADD CONSTRAINT on another database");
        string table = at.SchemaObjectName.BaseIdentifier.Value;
        var (sql, indexes) = _e.TableSql(table);
        int open = sql.IndexOf('(');
        var parts = SplitParts(sql.Substring(open + 1, sql.LastIndexOf(')') - open - 1));
        var cols = TableColumns(null, table);
        foreach (var tc in at.Definition.TableConstraints)
        {
            switch (tc)
            {
                case DefaultConstraintDefinition d:
                {
                    int i = parts.FindIndex(p => p.StartsWith(Quote(d.Column.Value), StringComparison.OrdinalIgnoreCase));
                    if (i < 0) throw new TsqlException(1752, $"Column '{d.Column.Value}' in table '{table}' is invalid for creating a default constraint.");
                    if (parts[i].Contains(" DEFAULT ")) throw new TsqlException(1781, "Column already has a DEFAULT bound to it.");
                    parts[i] += " DEFAULT " + DefaultValue(cols.First(c => c.Name.Equals(d.Column.Value, StringComparison.OrdinalIgnoreCase)).Type, d.Expression);
                    break;
                }
                case UniqueConstraintDefinition u:
                {
                    if (u.IsPrimaryKey && parts.Any(p => p.Contains("PRIMARY KEY", StringComparison.OrdinalIgnoreCase) && !p.Contains(IdentityMark)))
                        throw new TsqlException(1779, $"Table '{table}' already has a primary key defined on it.");
                    int id = parts.FindIndex(p => p.Contains(IdentityMark));
                    if (u.IsPrimaryKey && id >= 0)
                    {
                        if (u.Columns.Count != 1 || !parts[id].StartsWith(Quote(u.Columns[0].Column.MultiPartIdentifier.Identifiers.Last().Value) + " ", StringComparison.OrdinalIgnoreCase))
                            throw Unsupported("A primary key that leaves out the identity column");
                        parts[id] = parts[id].Replace(" " + IdentityMark, "");
                        break;
                    }
                    parts.Add((u.IsPrimaryKey ? "PRIMARY KEY (" : "UNIQUE (") + string.Join(", ", u.Columns.Select(c => Quote(c.Column.MultiPartIdentifier.Identifiers.Last().Value))) + ")");
                    break;
                }
                case CheckConstraintDefinition ck:
                    parts.Add("CHECK (" + Emit(ck.CheckCondition) + ")");
                    break;
                default:
                    throw Unsupported("This table constraint");
            }
        }
        string tmp = Quote("rebuild_" + table);
        list.Add("CREATE TABLE " + tmp + " (" + string.Join(", ", parts) + ")");
        list.Add("INSERT INTO " + tmp + " SELECT * FROM " + Quote(table));
        list.Add("DROP TABLE " + Quote(table));
        list.Add("ALTER TABLE " + tmp + " RENAME TO " + Quote(table));
        list.AddRange(indexes);
        return list;
    }

    /// <summary>ALTER TABLE ... DROP COLUMN: the table is rebuilt without the columns, as SQLite cannot
    /// drop a key column in place; the indexes on the other columns are made again.</summary>
    public List<string> AlterTableDrop(AlterTableDropTableElementStatement at)
    {
        Collect(at);
        string table = at.SchemaObjectName.BaseIdentifier.Value;
        var cols = TableColumns(null, table);
        var drop = new List<string>();
        foreach (var el in at.AlterTableDropTableElements)
        {
            if (el.TableElementType == TableElementType.Constraint || el.TableElementType == TableElementType.Index || (el.TableElementType == TableElementType.NotSpecified && drop.Count == 0))
                throw Unsupported("ALTER TABLE DROP of a constraint");
            if (!cols.Any(c => c.Name.Equals(el.Name.Value, StringComparison.OrdinalIgnoreCase)))
                throw new TsqlException(4924, $"ALTER TABLE DROP COLUMN failed because column '{el.Name.Value}' does not exist in table '{table}'.");
            drop.Add(Quote(el.Name.Value));
        }
        var (sql, indexes) = _e.TableSql(table);
        int open = sql.IndexOf('(');
        var parts = SplitParts(sql.Substring(open + 1, sql.LastIndexOf(')') - open - 1));
        parts.RemoveAll(p => drop.Any(d => p.StartsWith(d + " ", StringComparison.OrdinalIgnoreCase)));
        string keep = string.Join(", ", cols.Select(c => Quote(c.Name)).Where(c => !drop.Contains(c, StringComparer.OrdinalIgnoreCase)));
        string tmp = Quote("rebuild_" + table);
        var list = new List<string>
        {
            "CREATE TABLE " + tmp + " (" + string.Join(", ", parts) + ")",
            "INSERT INTO " + tmp + " (" + keep + ") SELECT " + keep + " FROM " + Quote(table),
            "DROP TABLE " + Quote(table),
            "ALTER TABLE " + tmp + " RENAME TO " + Quote(table)
        };
        list.AddRange(indexes.Where(i => !drop.Any(d => i.Contains(d, StringComparison.OrdinalIgnoreCase))));
        return list;
    }

    /// <summary>The comma-separated parts of a table definition, outside quotes and parentheses.</summary>
    static List<string> SplitParts(string body)
    {
        var r = new List<string>(); var sb = new StringBuilder(); int depth = 0; char quote = '\0';
        foreach (char ch in body)
        {
            if (quote != '\0') { if (ch == quote) quote = '\0'; }
            else if (ch is '\'' or '"') quote = ch;
            else if (ch == '(') depth++;
            else if (ch == ')') depth--;
            else if (ch == ',' && depth == 0) { r.Add(sb.ToString().Trim()); sb.Clear(); continue; }
            sb.Append(ch);
        }
        if (sb.ToString().Trim() != "") r.Add(sb.ToString().Trim());
        return r;
    }

    public string CreateIndex(CreateIndexStatement ci)
    {
        Collect(ci);
        // Only the index's base table name and key columns, with their descending order, are kept.
        // INCLUDE columns, a WHERE filter and index options are not written, and a database or
        // schema on the table name is dropped. SQL Server honours all of these.
        return "CREATE " + (ci.Unique ? "UNIQUE " : "") + "INDEX " + Quote(ci.Name.Value) + " ON " + Quote(ci.OnName.BaseIdentifier.Value) +
               " (" + string.Join(", ", ci.Columns.Select(c => Quote(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + (c.SortOrder == SortOrder.Descending ? " DESC" : ""))) + ")";
    }

    // ---- types ----------------------------------------------------------------------------------

    static string NumberType(string t) => IsInteger(t) ? (t == "bit" ? "bit" : t.StartsWith("bigint") ? "bigint" : "int") : "float";

    static bool IsText(string t) => t != null && (t.Contains("char") || t.Contains("text") || t == "sysname");
    static bool IsDate(string t) => t != null && (t.StartsWith("date") || t == "smalldatetime");
    static bool IsInteger(string t) => t != null && (t.Contains("int") || t == "bit");
    static bool IsNumber(string t) => t != null && (IsInteger(t) || t.StartsWith("float") || t.StartsWith("real") || t.StartsWith("decimal") || t.StartsWith("numeric") || t.Contains("money"));

    /// <summary>Result names and types of a query's select list, for COLMETADATA.</summary>
    public List<(string Name, string Type)> Hints(QueryExpression q)
    {
        while (q is BinaryQueryExpression b) q = b.FirstQueryExpression;
        while (q is QueryParenthesisExpression p) q = p.QueryExpression;
        if (q is not QuerySpecification spec) return null;
        var r = new List<(string, string)>();
        foreach (var el in spec.SelectElements)
        {
            if (el is not SelectScalarExpression se) return null;
            string name = se.ColumnName?.Value;
            if (name == null && se.Expression is ColumnReferenceExpression cr && cr.MultiPartIdentifier != null) name = cr.MultiPartIdentifier.Identifiers.Last().Value;
            if (name == null && se.Expression is not ColumnReferenceExpression) name = "";
            // a plain column keeps its declared type from SQLite
            r.Add((name, se.Expression is ColumnReferenceExpression ? null : TypeOf(se.Expression)));
        }
        return r;
    }

    /// <summary>The T-SQL type of an expression as far as it can be told before running it.</summary>
    public string TypeOf(ScalarExpression e)
    {
        switch (e)
        {
            case StringLiteral: return "varchar";
            case IntegerLiteral: return "int";
            case NumericLiteral n: return $"decimal(38,{(n.Value.Contains('.') ? n.Value.Length - n.Value.IndexOf('.') - 1 : 0)})";
            case RealLiteral: return "float";
            case MoneyLiteral: return "money";
            case ParenthesisExpression p: return TypeOf(p.Expression);
            case UnaryExpression u: return TypeOf(u.Expression);
            case VariableReference v: return _vars.TryGetValue(v.Name, out var vt) ? vt.Type?.ToLowerInvariant() : null;
            case ColumnReferenceExpression c: return ColumnType(c);
            case BinaryExpression b:
            {
                string l = TypeOf(b.FirstExpression), r = TypeOf(b.SecondExpression);
                if (b.BinaryExpressionType == BinaryExpressionType.Subtract && IsDate(l) && !IsDate(r)) return "datetime";
                if (b.BinaryExpressionType == BinaryExpressionType.Add)
                {
                    if (IsDate(l) || IsDate(r)) return "datetime";
                    if (IsText(l) && (IsText(r) || r == null) || l == null && IsText(r)) return "varchar";
                }
                if (l == null || r == null) return null;
                if (l.StartsWith("float") || r.StartsWith("float")) return "float";
                if (IsInteger(l) && IsInteger(r)) return "int";
                return IsNumber(l) && IsNumber(r) ? "float" : null;
            }
            case ConvertCall cv: return TypeText(cv.DataType);
            case CastCall cc: return TypeText(cc.DataType);
            case TryConvertCall tcv: return TypeText(tcv.DataType);
            case TryCastCall tcc: return TypeText(tcc.DataType);
            case LeftFunctionCall: case RightFunctionCall: return "varchar";
            case IIfCall ii: return TypeOf(ii.ThenExpression) ?? TypeOf(ii.ElseExpression);
            case SearchedCaseExpression sc: return sc.WhenClauses.Select(w => TypeOf(w.ThenExpression)).FirstOrDefault(t => t != null) ?? (sc.ElseExpression != null ? TypeOf(sc.ElseExpression) : null);
            case SimpleCaseExpression sc2: return sc2.WhenClauses.Select(w => TypeOf(w.ThenExpression)).FirstOrDefault(t => t != null) ?? (sc2.ElseExpression != null ? TypeOf(sc2.ElseExpression) : null);
            case CoalesceExpression co: return co.Expressions.Select(TypeOf).FirstOrDefault(t => t != null);
            case NullIfExpression ni: return TypeOf(ni.FirstExpression);
            case ParameterlessCall pc: return pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp ? "datetime" : "nvarchar";
            case GlobalVariableExpression g: return g.Name.Equals("@@VERSION", StringComparison.OrdinalIgnoreCase) || g.Name.Equals("@@SERVERNAME", StringComparison.OrdinalIgnoreCase) ? "nvarchar" : "int";
            case ScalarSubquery sq:
            {
                var h = Hints(sq.QueryExpression);
                if (h == null || h.Count != 1) return null;
                if (h[0].Type != null) return h[0].Type;
                var q = sq.QueryExpression as QuerySpecification;
                return q != null && ((SelectScalarExpression)q.SelectElements[0]).Expression is ColumnReferenceExpression cr ? ColumnType(cr) : null;
            }
            case FunctionCall f:
                switch (f.FunctionName.Value.ToUpperInvariant())
                {
                    case "ISNULL": case "COALESCE": case "NULLIF": case "MIN": case "MAX": case "ABS": case "SIGN":
                        return f.Parameters.Select(TypeOf).FirstOrDefault(t => t != null);
                    case "ROUND": return f.Parameters.Count > 0 ? TypeOf(f.Parameters[0]) : null;
                    case "SUM": case "AVG":
                    {
                        var t = f.Parameters.Count > 0 ? TypeOf(f.Parameters[0]) : null;
                        var m = t == null ? null : System.Text.RegularExpressions.Regex.Match(t, @"^(decimal|numeric)(?:\(\d+,(\d+)\))?");
                        if (m != null && m.Success)
                        {
                            int sc = m.Groups[2].Success ? int.Parse(m.Groups[2].Value) : 0;
                            return name(f) == "AVG" ? $"decimal(38,{Math.Max(6, sc)})" : $"decimal(38,{sc})";
                        }
                        return t;
                    }
                    case "GETDATE": case "SYSDATETIME": case "GETUTCDATE": case "DATEADD": return "datetime";
                    case "LEN": case "CHARINDEX": case "PATINDEX": case "COUNT": case "DATEDIFF": case "DATEPART":
                    case "YEAR": case "MONTH": case "DAY": case "ISNUMERIC": case "ASCII": case "UNICODE": case "FLOOR": case "CEILING": case "OBJECT_ID": case "SCOPE_IDENTITY": return "int";
                    case "NEWID": return "uniqueidentifier";
                    case "ROW_NUMBER": case "COUNT_BIG": return "bigint";
                    case "LTRIM": case "RTRIM": case "TRIM": case "UPPER": case "LOWER": case "SUBSTRING": case "REPLACE": case "STR":
                    case "REPLICATE": case "SPACE": case "CONCAT": case "DB_NAME": case "FORMAT": case "CHAR": case "NCHAR": return "varchar";
                }
                return null;
        }
        return null;
    }

    static string name(FunctionCall f) => f.FunctionName.Value.ToUpperInvariant();

    string ColumnType(ColumnReferenceExpression c)
    {
        if (c.MultiPartIdentifier == null) return null;
        var ids = c.MultiPartIdentifier.Identifiers;
        string col = ids.Last().Value;
        IEnumerable<(string Db, string Table)> tables = ids.Count >= 2 && _scope.TryGetValue(ids[ids.Count - 2].Value, out var t) ? new[] { t } : _scope.Values.Distinct();
        foreach (var tb in tables)
        {
            try
            {
                var hit = TableColumns(tb.Db, tb.Table).FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase));
                if (hit.Name != null) return hit.Identity ? "int" : hit.Type;
            }
            catch (TsqlException) { }
        }
        return null;
    }
}
