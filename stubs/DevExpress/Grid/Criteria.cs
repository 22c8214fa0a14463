// Stand-in for DevExpress written for this project: a small evaluator for the criteria language the
// code writes in ActiveFilterString and UnboundExpression ([field], numbers, 'text', + - * /,
// = <> != < > <= >=, like with % and _ anywhere, is [not] null, and / or / not, parentheses).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;

namespace DevExpress.XtraGrid
{
    internal abstract class CriteriaNode
    {
        /// <summary>Evaluates the node; getField reads a field of the current row (null for DBNull).</summary>
        public abstract object Eval(Func<string, object> getField);

        public static CriteriaNode Parse(string text) => new CriteriaParser(text).ParseAll();

        public static bool IsTrue(object value) => value is bool b && b;

        internal static bool TryNumber(object v, out decimal d)
        {
            d = 0;
            switch (v)
            {
                case null: return false;
                case bool _: return false;
                case string s:
                    return decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out d)
                        || decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, out d);
                case IConvertible c:
                    if (v is DateTime || v is char) return false;
                    try { d = c.ToDecimal(CultureInfo.InvariantCulture); return true; } catch { return false; }
                default: return false;
            }
        }
    }

    internal sealed class ConstNode : CriteriaNode
    {
        readonly object value;
        public ConstNode(object value) { this.value = value; }
        public override object Eval(Func<string, object> getField) => value;
    }

    internal sealed class FieldNode : CriteriaNode
    {
        public readonly string Name;
        public FieldNode(string name) { Name = name; }
        public override object Eval(Func<string, object> getField) => getField(Name);
    }

    internal sealed class UnaryNode : CriteriaNode
    {
        readonly string op; readonly CriteriaNode operand;
        public UnaryNode(string op, CriteriaNode operand) { this.op = op; this.operand = operand; }
        public override object Eval(Func<string, object> getField)
        {
            var v = operand.Eval(getField);
            switch (op)
            {
                case "not": return v == null ? (object)null : !IsTrue(v);
                case "isnull": return v == null;
                case "isnotnull": return v != null;
                default: return TryNumber(v, out var d) ? (object)(-d) : null;
            }
        }
    }

    internal sealed class BinaryNode : CriteriaNode
    {
        static readonly Dictionary<string, Regex> likeCache = new Dictionary<string, Regex>();
        readonly string op; readonly CriteriaNode left, right;
        public BinaryNode(string op, CriteriaNode left, CriteriaNode right) { this.op = op; this.left = left; this.right = right; }

        public override object Eval(Func<string, object> getField)
        {
            if (op == "and") return IsTrue(left.Eval(getField)) && IsTrue(right.Eval(getField));
            if (op == "or") return IsTrue(left.Eval(getField)) || IsTrue(right.Eval(getField));
            var a = left.Eval(getField);
            var b = right.Eval(getField);
            switch (op)
            {
                case "+":
                    if ((a is string || b is string) && !(TryNumber(a, out _) && TryNumber(b, out _)))
                        return a == null || b == null ? null : Convert.ToString(a, CultureInfo.CurrentCulture) + Convert.ToString(b, CultureInfo.CurrentCulture);
                    return Arith(a, b);
                case "-": case "*": case "/": case "%": return Arith(a, b);
                case "like": return Like(a, b);
                default: return Compare(a, b);
            }
        }

        object Arith(object a, object b)
        {
            if (!TryNumber(a, out var x) || !TryNumber(b, out var y)) return null;
            switch (op)
            {
                case "+": return x + y;
                case "-": return x - y;
                case "*": return x * y;
                case "/": return y == 0 ? (object)null : x / y;
                default: return y == 0 ? (object)null : x % y;
            }
        }

        object Like(object a, object b)
        {
            if (a == null || b == null) return false;
            var pattern = Convert.ToString(b, CultureInfo.CurrentCulture);
            Regex re;
            lock (likeCache)
            {
                if (!likeCache.TryGetValue(pattern, out re))
                {
                    var sb = new StringBuilder("^");
                    foreach (var ch in pattern)
                        sb.Append(ch == '%' ? ".*" : ch == '_' ? "." : Regex.Escape(ch.ToString()));
                    sb.Append('$');
                    re = new Regex(sb.ToString(), RegexOptions.IgnoreCase | RegexOptions.Singleline | RegexOptions.CultureInvariant);
                    if (likeCache.Count > 500) likeCache.Clear();
                    likeCache[pattern] = re;
                }
            }
            return re.IsMatch(Convert.ToString(a, CultureInfo.CurrentCulture));
        }

        object Compare(object a, object b)
        {
            if (a == null || b == null)
            {
                if (op == "=") return a == null && b == null;
                if (op == "<>") return !(a == null && b == null);
                return false;
            }
            int c;
            if (TryNumber(a, out var x) && TryNumber(b, out var y) && !(a is string && b is string)) c = x.CompareTo(y);
            else if (a is DateTime da && b is DateTime db) c = da.CompareTo(db);
            else if (a is DateTime da2 && DateTime.TryParse(Convert.ToString(b), out var db2)) c = da2.CompareTo(db2);
            else if (a is bool ba && b is bool bb) c = ba.CompareTo(bb);
            else c = string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.OrdinalIgnoreCase);
            switch (op)
            {
                case "=": return c == 0;
                case "<>": return c != 0;
                case "<": return c < 0;
                case ">": return c > 0;
                case "<=": return c <= 0;
                default: return c >= 0;
            }
        }
    }

    internal sealed class CriteriaParser
    {
        readonly string s; int p;
        public CriteriaParser(string text) { s = text ?? ""; }

        public CriteriaNode ParseAll()
        {
            SkipWs();
            if (p >= s.Length) return null;
            var n = ParseOr();
            SkipWs();
            if (p < s.Length) throw Error("unexpected '" + s.Substring(p) + "'");
            return n;
        }

        FormatException Error(string msg) => new FormatException("Criteria \"" + s + "\": " + msg);

        void SkipWs() { while (p < s.Length && char.IsWhiteSpace(s[p])) p++; }

        bool Word(string w)
        {
            SkipWs();
            if (string.Compare(s, p, w, 0, w.Length, StringComparison.OrdinalIgnoreCase) != 0) return false;
            int e = p + w.Length;
            if (e < s.Length && (char.IsLetterOrDigit(s[e]) || s[e] == '_')) return false;
            p = e; return true;
        }

        bool Sym(string t)
        {
            SkipWs();
            if (string.CompareOrdinal(s, p, t, 0, t.Length) != 0) return false;
            p += t.Length; return true;
        }

        CriteriaNode ParseOr()
        {
            var n = ParseAnd();
            while (Word("or") || Sym("||")) n = new BinaryNode("or", n, ParseAnd());
            return n;
        }

        CriteriaNode ParseAnd()
        {
            var n = ParseNot();
            while (Word("and") || Sym("&&")) n = new BinaryNode("and", n, ParseNot());
            return n;
        }

        CriteriaNode ParseNot()
        {
            if (Word("not") || Sym("!")) return new UnaryNode("not", ParseNot());
            return ParseComparison();
        }

        CriteriaNode ParseComparison()
        {
            var n = ParseAdditive();
            SkipWs();
            if (Word("like")) return new BinaryNode("like", n, ParseAdditive());
            if (Word("is"))
            {
                bool not = Word("not");
                if (!Word("null")) throw Error("expected null");
                return new UnaryNode(not ? "isnotnull" : "isnull", n);
            }
            string[] ops = { "<>", "!=", "<=", ">=", "==", "=", "<", ">" };
            foreach (var op in ops)
                if (Sym(op))
                    return new BinaryNode(op == "!=" ? "<>" : op == "==" ? "=" : op, n, ParseAdditive());
            return n;
        }

        CriteriaNode ParseAdditive()
        {
            var n = ParseMultiplicative();
            while (true)
            {
                if (Sym("+")) n = new BinaryNode("+", n, ParseMultiplicative());
                else if (Sym("-")) n = new BinaryNode("-", n, ParseMultiplicative());
                else return n;
            }
        }

        CriteriaNode ParseMultiplicative()
        {
            var n = ParseUnary();
            while (true)
            {
                if (Sym("*")) n = new BinaryNode("*", n, ParseUnary());
                else if (Sym("/")) n = new BinaryNode("/", n, ParseUnary());
                else if (Sym("%")) n = new BinaryNode("%", n, ParseUnary());
                else return n;
            }
        }

        CriteriaNode ParseUnary()
        {
            if (Sym("-")) return new UnaryNode("-", ParseUnary());
            if (Sym("+")) return ParseUnary();
            return ParsePrimary();
        }

        CriteriaNode ParsePrimary()
        {
            SkipWs();
            if (p >= s.Length) throw Error("unexpected end");
            char c = s[p];
            if (c == '(')
            {
                p++;
                var n = ParseOr();
                if (!Sym(")")) throw Error("expected )");
                return n;
            }
            if (c == '[')
            {
                int e = s.IndexOf(']', p);
                if (e < 0) throw Error("expected ]");
                var name = s.Substring(p + 1, e - p - 1);
                p = e + 1;
                return new FieldNode(name);
            }
            if (c == '\'')
            {
                var sb = new StringBuilder();
                p++;
                while (true)
                {
                    if (p >= s.Length) throw Error("unterminated string");
                    if (s[p] == '\'')
                    {
                        if (p + 1 < s.Length && s[p + 1] == '\'') { sb.Append('\''); p += 2; continue; }
                        p++; break;
                    }
                    sb.Append(s[p++]);
                }
                return new ConstNode(sb.ToString());
            }
            if (char.IsDigit(c) || c == '.')
            {
                int st = p;
                while (p < s.Length && (char.IsDigit(s[p]) || s[p] == '.')) p++;
                if (p < s.Length && "mMfFdDlL".IndexOf(s[p]) >= 0) p++;
                var num = s.Substring(st, p - st).TrimEnd('m', 'M', 'f', 'F', 'd', 'D', 'l', 'L');
                // Every numeric literal becomes a decimal here, whereas the DevExpress parser
                // gives int or double, or the type named by the suffix.
                return new ConstNode(decimal.Parse(num, NumberStyles.Number, CultureInfo.InvariantCulture));
            }
            if (Word("true")) return new ConstNode(true);
            if (Word("false")) return new ConstNode(false);
            if (Word("null")) return new ConstNode(null);
            // Function calls such as Iif(...) and #date# literals end here in a FormatException,
            // whereas the DevExpress criteria language accepts both.
            throw Error("unexpected '" + s.Substring(p) + "'");
        }
    }
}
