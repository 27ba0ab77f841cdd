#!/usr/bin/env python3
"""Stand-in for Microsoft SQL Server, as the program's System.Data.SqlClient reaches it.

Speaks TDS 7.4 on 127.0.0.1 (no encryption, no MARS, SQL login) and runs the T-SQL it receives on
SQLite: one database file per catalog in the data folder, created from db/<Catalog>.sql when missing,
with the other catalogs ATTACHed under their names so that three-part names work.
Only what the program's SQL uses is translated (see translate()).

usage: tds_server.py --port 14330 --data DIR [--schemas DIR] [--catalogs A,B] [--user U --password P]
       user/password default to the environment variables SQLSTUB_USER / SQLSTUB_PASSWORD.
"""
import argparse
import datetime
import decimal
import os
import re
import socket
import sqlite3
import struct
import sys
import threading
import uuid

COLLATION = b'\x09\x04\xd0\x00\x34'   # Latin1_General, case-insensitive, code page 1252
EPOCH_DT = datetime.datetime(1900, 1, 1)
EPOCH_D = datetime.date(1, 1, 1)
CFG = None                             # parsed command line
CATALOGS = {}                          # lower name -> (name, sqlite file)
TEXT_COLUMNS = set()                   # lower names of columns that are text in every table


# ---------------------------------------------------------------- packets

def recv_exact(sock, n):
    buf = b''
    while len(buf) < n:
        chunk = sock.recv(n - len(buf))
        if not chunk:
            raise EOFError
        buf += chunk
    return buf


def read_message(sock):
    """Returns (packet type, payload) of one whole message (all packets up to EOM)."""
    payload = b''
    while True:
        typ, status, length = struct.unpack('>BBH', recv_exact(sock, 8)[:4])
        payload += recv_exact(sock, length - 8)
        if status & 1:
            return typ, payload


def send_message(sock, payload, typ=4, size=4096):
    out = []
    for pid, i in enumerate(range(0, max(len(payload), 1), size - 8), 1):
        part = payload[i:i + size - 8]
        last = i + size - 8 >= len(payload)
        out.append(struct.pack('>BBHHBB', typ, 1 if last else 0, len(part) + 8, 0, pid % 256, 0) + part)
    sock.sendall(b''.join(out))


# ---------------------------------------------------------------- token writers

def b_varchar(s):
    return struct.pack('<B', len(s)) + s.encode('utf-16-le')


def us_varchar(s):
    return struct.pack('<H', len(s)) + s.encode('utf-16-le')


def done(token, status, curcmd=0, count=0):
    return struct.pack('<BHHQ', token, status, curcmd, count)


def error_token(number, msg, cls=16, state=1):
    body = struct.pack('<iBB', number, state, cls) + us_varchar(msg) + b_varchar('SqlServerStub') + b_varchar('') + struct.pack('<i', 1)
    return struct.pack('<BH', 0xAA, len(body)) + body


def envchange(typ, new, old=''):
    if typ == 7:
        body = struct.pack('<BB', typ, len(new)) + new + b'\x00'
    else:
        body = struct.pack('<B', typ) + b_varchar(new) + b_varchar(old)
    return struct.pack('<BH', 0xE3, len(body)) + body


# ---------------------------------------------------------------- column types

class Col:
    """One result column: name and the TDS type chosen from its declared SQL Server type."""

    def __init__(self, name, kind, size=0, prec=18, scale=0, identity=False):
        self.name, self.kind, self.size, self.prec, self.scale, self.identity = name, kind, size, prec, scale, identity

    def typeinfo(self):
        k = self.kind
        if k == 'int':
            return struct.pack('<BB', 0x26, self.size)
        if k == 'bit':
            return b'\x68\x01'
        if k == 'float':
            return b'\x6d\x08'
        if k == 'money':
            return b'\x6e\x08'
        if k == 'decimal':
            return struct.pack('<BBBB', 0x6A, dec_len(self.prec), self.prec, self.scale)
        if k == 'datetime':
            return b'\x6f\x08'
        if k == 'date':
            return b'\x28'
        if k == 'guid':
            return b'\x24\x10'
        if k == 'nvarchar':
            return struct.pack('<BH', 0xE7, 0xFFFF if self.size < 0 else self.size * 2) + COLLATION
        return struct.pack('<BH', 0xA5, 0xFFFF if self.size < 0 else self.size)   # varbinary

    def encode(self, v):
        k = self.kind
        if v is None:
            if k in ('nvarchar', 'varbinary'):
                return b'\xff' * 8 if self.size < 0 else b'\xff\xff'
            return b'\x00'
        if k == 'int':
            fmt = {1: '<B', 2: '<h', 4: '<i', 8: '<q'}[self.size]
            return struct.pack('<B', self.size) + struct.pack(fmt, v if isinstance(v, int) else int(float(v)))
        if k == 'bit':
            return b'\x01' + (b'\x01' if to_bool(v) else b'\x00')
        if k == 'float':
            return b'\x08' + struct.pack('<d', float(v))
        if k == 'money':
            n = int(round(decimal.Decimal(str(v)) * 10000))
            return b'\x08' + struct.pack('<iI', n >> 32, n & 0xFFFFFFFF)
        if k == 'decimal':
            d = decimal.Decimal(str(v))
            n = int(abs(d).scaleb(self.scale).to_integral_value(decimal.ROUND_HALF_UP))
            ln = dec_len(self.prec) - 1
            return struct.pack('<BB', ln + 1, 0 if d < 0 else 1) + n.to_bytes(ln, 'little')
        if k == 'datetime':
            t = to_datetime(v) - EPOCH_DT
            return b'\x08' + struct.pack('<iI', t.days, round((t.seconds + t.microseconds / 1e6) * 300))
        if k == 'date':
            return b'\x03' + (to_datetime(v).date() - EPOCH_D).days.to_bytes(3, 'little')
        if k == 'guid':
            return b'\x10' + (v if isinstance(v, bytes) else uuid.UUID(str(v)).bytes_le)
        if k == 'nvarchar':
            data = str(v).encode('utf-16-le')
        else:
            data = v if isinstance(v, bytes) else str(v).encode('utf-8')
        if self.size < 0:
            return struct.pack('<QI', len(data), len(data)) + data + b'\x00\x00\x00\x00' if data else b'\x00' * 12
        return struct.pack('<H', len(data)) + data


def dec_len(prec):
    return 5 if prec <= 9 else 9 if prec <= 19 else 13 if prec <= 28 else 17


def to_bool(v):
    return str(v).strip().lower() not in ('0', 'false', '', '0.0')


def to_datetime(v):
    if isinstance(v, datetime.datetime):
        return v
    if isinstance(v, (int, float)):
        return EPOCH_DT + datetime.timedelta(days=v)
    return datetime.datetime.fromisoformat(str(v).strip().replace('T', ' '))


def col_from_decl(name, decl):
    """Col for a declared type such as nvarchar(50), int, varbinary(-1) (that is max), decimal(18,2)."""
    m = re.match(r'\s*(\w+)\s*(?:\(\s*(-?\d+)\s*(?:,\s*(\d+))?\s*\))?', decl or '')
    if not m:
        return None
    t, a, b = m.group(1).lower(), m.group(2), m.group(3)
    if decl.strip() == 'INTEGER':            # the schemas write identity columns as INTEGER PRIMARY KEY
        return Col(name, 'int', 4, identity=True)
    sizes = {'tinyint': 1, 'smallint': 2, 'int': 4, 'integer': 4, 'bigint': 8}
    if t in sizes:
        return Col(name, 'int', sizes[t])
    if t == 'bit':
        return Col(name, 'bit')
    if t in ('float', 'real', 'double'):
        return Col(name, 'float')
    if t in ('money', 'smallmoney'):
        return Col(name, 'money')
    if t in ('decimal', 'numeric'):
        return Col(name, 'decimal', prec=int(a or 18), scale=int(b or 0))
    if t in ('datetime', 'datetime2', 'smalldatetime'):
        return Col(name, 'datetime')
    if t == 'date':
        return Col(name, 'date')
    if t == 'uniqueidentifier':
        return Col(name, 'guid')
    if t in ('nvarchar', 'varchar', 'nchar', 'char'):
        return Col(name, 'nvarchar', int(a or 1) if a and int(a) <= 4000 else -1)
    if t in ('ntext', 'text', 'xml'):
        return Col(name, 'nvarchar', -1)
    if t in ('varbinary', 'binary', 'image', 'timestamp', 'rowversion'):
        return Col(name, 'varbinary', int(a) if a and 0 < int(a) <= 8000 else -1)
    return None


def col_from_values(name, values):
    """Col for an expression column, from the values SQLite returned."""
    v = next((x for x in values if x is not None), None)
    if isinstance(v, int):
        return Col(name, 'int', 4 if all(x is None or -2**31 <= x < 2**31 for x in values) else 8)
    if isinstance(v, float):
        return Col(name, 'float')
    if isinstance(v, bytes):
        return Col(name, 'varbinary', -1)
    return Col(name, 'nvarchar', 4000 if all(x is None or len(str(x)) <= 4000 for x in values) else -1)


def colmetadata(cols):
    out = struct.pack('<BH', 0x81, len(cols))
    for c in cols:
        flags = 0x0011 if c.identity else 0x0009      # nullable; identity (read-only) or updatability unknown
        out += struct.pack('<IH', 0, flags) + c.typeinfo() + b_varchar(c.name)
    return out


# ---------------------------------------------------------------- RPC parameters

def plp(buf, pos):
    total, = struct.unpack_from('<Q', buf, pos)
    pos += 8
    if total == 0xFFFFFFFFFFFFFFFF:
        return None, pos
    data = b''
    while True:
        n, = struct.unpack_from('<I', buf, pos)
        pos += 4
        if n == 0:
            return data, pos
        data += buf[pos:pos + n]
        pos += n


def read_param(buf, pos):
    """Reads one RPC parameter; returns (name, value, output flag, new position)."""
    n = buf[pos]
    name = buf[pos + 1:pos + 1 + 2 * n].decode('utf-16-le')
    pos += 1 + 2 * n
    status, t = buf[pos], buf[pos + 1]
    pos += 2
    scale = 0
    fixed = {0x30: 1, 0x34: 2, 0x38: 4, 0x7F: 8, 0x32: 1, 0x3E: 8, 0x3B: 4, 0x3D: 8, 0x3C: 8, 0x7A: 4}
    if t in fixed:
        ln, data = fixed[t], buf[pos:pos + fixed[t]]
        pos += ln
        val = decode_fixed(t, data)
    elif t in (0x26, 0x68, 0x6D, 0x6E, 0x6F, 0x24, 0x6A, 0x6C, 0x28, 0x29, 0x2A, 0x2B):
        if t in (0x6A, 0x6C):
            scale = buf[pos + 2]
            pos += 3
        elif t in (0x29, 0x2A, 0x2B):
            scale = buf[pos]
            pos += 1
        elif t != 0x28:
            pos += 1
        ln = buf[pos]
        data = buf[pos + 1:pos + 1 + ln]
        pos += 1 + ln
        val = None if ln == 0 else decode_nullable(t, data, scale)
    elif t in (0xE7, 0xEF, 0xA7, 0xAF, 0xA5, 0xAD):
        maxlen, = struct.unpack_from('<H', buf, pos)
        pos += 2 + (5 if t in (0xE7, 0xEF, 0xA7, 0xAF) else 0)
        if maxlen == 0xFFFF:
            data, pos = plp(buf, pos)
        else:
            ln, = struct.unpack_from('<H', buf, pos)
            data = None if ln == 0xFFFF else buf[pos + 2:pos + 2 + ln]
            pos += 2 + (0 if ln == 0xFFFF else ln)
        val = data if data is None or t in (0xA5, 0xAD) else data.decode('utf-16-le' if t in (0xE7, 0xEF) else 'cp1252')
    elif t in (0x22, 0x23, 0x63):           # image, text, ntext
        pos += 4 + (5 if t != 0x22 else 0)
        ln, = struct.unpack_from('<I', buf, pos)
        data = None if ln == 0xFFFFFFFF else buf[pos + 4:pos + 4 + ln]
        pos += 4 + (0 if data is None else ln)
        val = data if data is None or t == 0x22 else data.decode('utf-16-le' if t == 0x63 else 'cp1252')
    else:
        raise ValueError('parameter type 0x%02X is not supported' % t)
    return name, val, status & 1, pos


def decode_fixed(t, data):
    if t in (0x30, 0x34, 0x38, 0x7F):
        return int.from_bytes(data, 'little', signed=t != 0x30)
    if t == 0x32:
        return data[0]
    if t in (0x3E, 0x3B):
        return struct.unpack('<d' if t == 0x3E else '<f', data)[0]
    if t in (0x3C, 0x7A):
        return decode_nullable(0x6E, data, 0)
    return decode_nullable(0x6F, data, 0)


def decode_nullable(t, data, scale):
    if t == 0x26:
        return int.from_bytes(data, 'little', signed=len(data) > 1)
    if t == 0x68:
        return data[0]
    if t == 0x6D:
        return struct.unpack('<d' if len(data) == 8 else '<f', data)[0]
    if t == 0x6E:
        n = struct.unpack('<iI', data) if len(data) == 8 else (0, struct.unpack('<i', data)[0])
        return float((n[0] << 32 | n[1]) if len(data) == 8 else n[1]) / 10000
    if t == 0x6F:
        days, ticks = struct.unpack('<iI', data) if len(data) == 8 else struct.unpack('<HH', data)
        ticks = ticks / 300 if len(data) == 8 else ticks * 60
        return fmt_dt(EPOCH_DT + datetime.timedelta(days=days, seconds=ticks))
    if t == 0x24:
        return str(uuid.UUID(bytes_le=data)).upper()
    if t in (0x6A, 0x6C):
        n = decimal.Decimal(int.from_bytes(data[1:], 'little')).scaleb(-scale)
        return float(n if data[0] else -n)
    if t == 0x28:
        return (EPOCH_D + datetime.timedelta(days=int.from_bytes(data, 'little'))).isoformat()
    if t == 0x2A:                           # datetime2: time then date
        tl = len(data) - 3
        secs = int.from_bytes(data[:tl], 'little') / 10 ** scale
        d = EPOCH_D + datetime.timedelta(days=int.from_bytes(data[tl:], 'little'))
        return fmt_dt(datetime.datetime.combine(d, datetime.time()) + datetime.timedelta(seconds=secs))
    raise ValueError('parameter type 0x%02X is not supported' % t)


def fmt_dt(d):
    return d.strftime('%Y-%m-%d %H:%M:%S.%f')[:23]


class Params(dict):
    """Parameters by name without '@', looked up case-insensitively as SQL Server does."""

    def __missing__(self, key):
        return dict.get(self, key.lower())


# ---------------------------------------------------------------- T-SQL to SQLite

STRING = re.compile(r"(?<!\w)N?'(?:[^']|'')*'")
SETOPT = re.compile(r'\bSET\s+(\w+)\s+(ON|OFF)\b\s*;?', re.I)


def split_batch(sql):
    """Masks string literals, strips SET options, and splits into statements.
    Returns (statements, literals, options set ON)."""
    lits = []

    def keep(m):
        lits.append(m.group(0)[1:] if m.group(0)[0] in 'Nn' else m.group(0))
        return '\x00%d\x00' % (len(lits) - 1)
    sql = re.sub(r'--[^\n]*', '', STRING.sub(keep, sql))
    opts = set()
    for m in SETOPT.finditer(sql):
        if m.group(2).upper() == 'ON':
            opts.add(m.group(1).upper())
    sql = SETOPT.sub(' ', sql)
    stmts = []
    for part in sql.split(';'):
        part = part.strip()
        if not part:
            continue
        # two SELECTs written one after the other without ';' (a SELECT at paren depth 0 that
        # does not follow UNION/ALL) are two statements
        while re.match(r'select\b', part, re.I):
            depth, cut = 0, None
            for m in re.finditer(r'[()]|\bselect\b', part, re.I):
                tok = m.group(0)
                depth += 1 if tok == '(' else -1 if tok == ')' else 0
                if tok.lower() == 'select' and m.start() > 0 and depth == 0 and \
                        not re.search(r'\b(union|all|except|intersect)\s*$', part[:m.start()], re.I):
                    cut = m.start()
                    break
            if cut is None:
                break
            stmts.append(part[:cut])
            part = part[cut:]
        stmts.append(part)
    return stmts, lits, opts


def translate(stmt, lits, catalog):
    s = re.sub(r'\bscope_identity\s*\(\s*\)', 'last_insert_rowid()', stmt, flags=re.I)
    # = 'true' / = 'false' sets or compares a bit column: 1 / 0
    s = re.sub(r"=\s*\x00(\d+)\x00", lambda m: {"'true'": '=1', "'false'": '=0'}.get(lits[int(m.group(1))].lower(), m.group(0)), s)
    # db.dbo.table -> db.table (an attached database), dbo.table -> table
    s = re.sub(r'(?:\[(\w+)\]|\b(\w+))\s*\.\s*(?:\[dbo\]|dbo)\s*\.',
               lambda m: '' if (m.group(1) or m.group(2)).lower() == catalog.lower() else (m.group(1) or m.group(2)) + '.', s, flags=re.I)
    s = re.sub(r'(?<![\w\].])(?:\[dbo\]|\bdbo)\s*\.', '', s, flags=re.I)
    # TOP n -> LIMIT n at the end of the same (sub)query
    while True:
        m = re.search(r'\bselect\s+(distinct\s+)?top\s*(\(\s*)?(\d+|@\w+)\s*(?(2)\))', s, re.I)
        if not m:
            break
        depth, end = 0, len(s)
        for i in range(m.end(), len(s)):
            depth += {'(': 1, ')': -1}.get(s[i], 0)
            if depth < 0:
                end = i
                break
        body = s[m.end():end]
        # ORDER BY NEWID() under TOP: the random key of a row is kept for the whole statement (NEWID(its select
        # list)), so a correlated subquery picks the same row for each outer row with the same outer values, as
        # SQL Server's spooled subquery plan does
        cols = re.split(r'\bfrom\b', body, 1, flags=re.I)[0]
        body = re.sub(r'(\border\s+by\s+)newid\s*\(\s*\)', lambda o: o.group(1) + 'NEWID(' + cols + ')', body, flags=re.I)
        s = s[:m.start()] + 'select ' + (m.group(1) or '') + body + ' LIMIT ' + m.group(3) + ' ' + s[end:]
    # '+' between text operands is string concatenation
    operand = r"(\x00\d+\x00|[\w\]\[.]+)"

    def concat(m):
        a, b = m.group(1), m.group(2)
        is_text = lambda x: x.startswith('\x00') or x.split('.')[-1].strip('[]').lower() in TEXT_COLUMNS
        return a + (' || ' if is_text(a) or is_text(b) else ' + ') + b
    s = re.sub(operand + r'\s*\+\s*' + operand, concat, s)
    return re.sub('\x00(\\d+)\x00', lambda m: lits[int(m.group(1))], s)


def param_free(sql):
    """The statement with every @parameter replaced by NULL, for type look-up through a view."""
    parts = re.split(r"('(?:[^']|'')*')", sql)
    return ''.join(p if i % 2 else re.sub(r'@\w+', 'NULL', p) for i, p in enumerate(parts))


# ---------------------------------------------------------------- execution

class Session:
    def __init__(self, catalog):
        name, path = CATALOGS[catalog.lower()]
        self.catalog = name
        self.db = sqlite3.connect(path, timeout=30, isolation_level=None, check_same_thread=False)
        for other, opath in CATALOGS.values():
            if other != name:
                self.db.execute('ATTACH DATABASE ? AS "%s"' % other, (opath,))
        self.salt = ''
        self.db.create_function('NEWID', -1, lambda *key: str(uuid.uuid5(uuid.NAMESPACE_OID, self.salt + repr(key)) if key else uuid.uuid4()).upper())
        self.db.create_function('GETDATE', 0, lambda: fmt_dt(datetime.datetime.now()))
        self.types = {}
        self.prepared = {}

    def view_types(self, sql):
        """Names and declared types of a SELECT's columns, through a temporary view."""
        self.db.execute('DROP VIEW IF EXISTS temp.tds_types')
        self.db.execute('CREATE TEMP VIEW tds_types AS ' + param_free(sql))
        info = list(self.db.execute('PRAGMA temp.table_info(tds_types)'))
        self.db.execute('DROP VIEW temp.tds_types')
        return [r[1] for r in info], [r[2] for r in info]

    def columns(self, sql, names, rows):
        """Result columns, typed from the declared column types where a column has one."""
        if sql not in self.types:
            try:
                decls = self.view_types(sql)[1]
            except sqlite3.Error:
                decls = []
            self.types[sql] = decls if len(decls) == len(names) else [''] * len(names)
        return [col_from_decl(n, d) or col_from_values(n, [r[i] for r in rows])
                for i, (n, d) in enumerate(zip(names, self.types[sql]))]

    def browse_info(self, sql, cols):
        """TABNAME and COLINFO tokens (browse mode, used by SqlCommandBuilder) for SELECT ... FROM one table."""
        m = re.search(r'\bfrom\s+\[?(\w+)\]?(?:\s*\.\s*\[?(\w+)\]?)?', sql, re.I)
        table = m.group(2) or m.group(1)
        schema = m.group(1) + '.' if m.group(2) else ''
        keys = {r[1].lower(): r[5] for r in self.db.execute('PRAGMA %stable_info("%s")' % (schema, table))}
        tab = struct.pack('<B', 1) + us_varchar(table)
        ci = b''
        for i, c in enumerate(cols):
            known = c.name.lower() in keys
            ci += struct.pack('<BBB', i + 1, 1 if known else 0, (0x08 if keys.get(c.name.lower()) else 0) | (0 if known else 0x04))
        return struct.pack('<BH', 0xA4, len(tab)) + tab + struct.pack('<BH', 0xA5, len(ci)) + ci

    def run(self, sql, params, rpc):
        """Runs one batch; returns (response tokens, failed)."""
        done_tok = 0xFF if rpc else 0xFD
        out = []
        stmts, lits, opts = split_batch(sql)
        try:
            for st in stmts:
                self.salt = uuid.uuid4().hex
                s = translate(st, lits, self.catalog).strip()
                verb = s.split(None, 1)[0].lower() if s else ''
                if verb in ('select', 'with'):
                    out.append(self.select(s, params, 'FMTONLY' in opts, 'NO_BROWSETABLE' in opts, done_tok))
                elif 'FMTONLY' in opts or not s:
                    continue
                else:
                    cur = self.db.execute(s, params)
                    cmd = {'insert': 0xC3, 'update': 0xC5, 'delete': 0xC4}.get(verb)
                    out.append(done(done_tok, 0x11, cmd, cur.rowcount) if cmd else done(done_tok, 0x01))
        except Exception as e:
            print('SqlServerStub error: %s\n  in: %s' % (e, sql), file=sys.stderr, flush=True)
            return b''.join(out) + error_token(sql_error_number(str(e), self.db), str(e)) + (b'' if rpc else done(0xFD, 0x02)), True
        if rpc:
            return b''.join(out), False
        if not out:
            out.append(done(0xFD, 0))
        status, = struct.unpack('<H', out[-1][-12:-10])          # the batch's last DONE: clear DONE_MORE
        out[-1] = out[-1][:-12] + struct.pack('<H', status & ~1) + out[-1][-10:]
        return b''.join(out), False

    def select(self, s, params, fmtonly, browse, done_tok):
        """One SELECT: COLMETADATA, [TABNAME, COLINFO], ROWs and its DONE (FMTONLY: metadata only)."""
        try:
            if fmtonly:
                names, decls = self.view_types(s)
                rows, self.types[s] = [], decls
            else:
                cur = self.db.execute(s, params)
                rows, names = cur.fetchall(), [d[0] for d in cur.description]
        except sqlite3.OperationalError as e:
            # ORDER BY a select-list column that two joined tables have: SQL Server takes the select list's
            m = re.match(r'ambiguous column name: (\w+)', str(e))
            fix = m and re.search(r'\b\w+\.%s\b' % m.group(1), s, re.I)
            if not fix:
                raise
            fixed = re.sub(r'(\border\s+by\b.*?)(?<![.\w])%s\b' % m.group(1), lambda x: x.group(1) + fix.group(0), s, flags=re.I | re.S)
            if fixed == s:
                raise
            return self.select(fixed, params, fmtonly, browse, done_tok)
        cols = self.columns(s, names, rows)
        out = [colmetadata(cols), self.browse_info(s, cols) if browse else b'']
        out += [b'\xd1' + b''.join(c.encode(v) for c, v in zip(cols, r)) for r in rows]
        return b''.join(out) + done(done_tok, 0x11, 0xC1, len(rows))


def sql_error_number(msg, db):
    m = re.match(r'UNIQUE constraint failed: (\w+)\.', msg)
    if m:
        # A duplicate key in an index made by CREATE UNIQUE INDEX is 2601; in a PRIMARY KEY or UNIQUE constraint, 2627.
        cols = [c.split('.')[-1] for c in msg.split(': ', 1)[1].split(', ')]
        made = [r[1] for r in db.execute('PRAGMA index_list("%s")' % m.group(1)) if r[2] and r[3] == 'c']
        return 2601 if any([r[2] for r in db.execute('PRAGMA index_info("%s")' % i)] == cols for i in made) else 2627
    for key, num in (('UNIQUE constraint', 2627), ('no such table', 208), ('no such column', 207), ('syntax error', 102)):
        if key in msg:
            return num
    return 50000


# ---------------------------------------------------------------- connection

def prelogin_reply():
    opts = [(0, b'\x0f\x00\x07\xd0\x00\x00'), (1, b'\x02'), (2, b'\x00'), (3, b''), (4, b'\x00')]
    head_len = 5 * len(opts) + 1
    head, body = b'', b''
    for tok, data in opts:
        head += struct.pack('>BHH', tok, head_len + len(body), len(data))
        body += data
    return head + b'\xff' + body


def login(payload):
    """Returns (user, password, database) from a LOGIN7 message."""
    def field(off):
        ib, cch = struct.unpack_from('<HH', payload, off)
        return payload[ib:ib + 2 * cch]
    pw = bytes((((b ^ 0xA5) << 4) & 0xF0) | ((b ^ 0xA5) >> 4) for b in field(44))
    return field(40).decode('utf-16-le'), pw.decode('utf-16-le'), field(68).decode('utf-16-le')


def loginack():
    body = struct.pack('>BI', 1, 0x74000004) + b_varchar('Microsoft SQL Server') + bytes([15, 0, 7, 0xD0])
    return struct.pack('<BH', 0xAD, len(body)) + body


def handle(sock):
    session = None
    try:
        while True:
            typ, payload = read_message(sock)
            if typ == 18:
                send_message(sock, prelogin_reply())
            elif typ == 16:
                user, pw, db = login(payload)
                db = db or CFG.default_catalog
                if user != CFG.user or pw != CFG.password:
                    send_message(sock, error_token(18456, "Login failed for user '%s'." % user, 14) + done(0xFD, 0x02))
                elif db.lower() not in CATALOGS:
                    send_message(sock, error_token(4060, 'Cannot open database "%s" requested by the login.' % db, 11) + done(0xFD, 0x02))
                else:
                    session = Session(db)
                    send_message(sock, loginack() + envchange(1, session.catalog, 'master') + envchange(7, COLLATION)
                                 + envchange(4, '4096', '4096') + done(0xFD, 0))
            elif typ in (1, 3):
                try:
                    if typ == 1:
                        hdr, = struct.unpack_from('<I', payload)
                        reply = session.run(payload[hdr:].decode('utf-16-le'), Params(), False)[0]
                    else:
                        reply = rpc(session, payload)
                except Exception as e:                  # e.g. a parameter type the stand-in does not read
                    reply = error_token(50000, str(e)) + done(0xFD, 0x02)
                send_message(sock, reply)
            elif typ == 6:
                send_message(sock, done(0xFD, 0x20))
            else:
                send_message(sock, error_token(40000, 'Request type %d is not supported by the stand-in.' % typ) + done(0xFD, 0x02))
    except (EOFError, ConnectionError):
        pass
    finally:
        sock.close()
        if session:
            session.db.close()


def rpc(session, payload):
    pos, = struct.unpack_from('<I', payload)
    n, = struct.unpack_from('<H', payload, pos)
    if n == 0xFFFF:
        proc, = struct.unpack_from('<H', payload, pos + 2)
        pos += 4
    else:
        proc = payload[pos + 2:pos + 2 + 2 * n].decode('utf-16-le').lower()
        pos += 2 + 2 * n
    pos += 2                                 # option flags
    values = []
    while pos < len(payload) and payload[pos] not in (0x80, 0xFF):
        name, val, _, pos = read_param(payload, pos)
        values.append((name, val))
    ret = b''
    if proc in (10, 'sp_executesql'):
        stmt, named = values[0][1], values[2:]
    elif proc in (13, 'sp_prepexec', 11, 'sp_prepare'):
        handle_id = len(session.prepared) + 1
        session.prepared[handle_id] = stmt = values[2][1]
        named = values[3:]
        ret = returnvalue(values[0][0], handle_id)
        if proc in (11, 'sp_prepare'):
            return ret + done(0xFE, 0)
    elif proc in (12, 'sp_execute'):
        stmt, named = session.prepared[values[0][1]], values[1:]
    elif proc in (15, 'sp_unprepare'):
        return struct.pack('<Bi', 0x79, 0) + done(0xFE, 0)
    else:
        return error_token(2812, "Could not find stored procedure '%s'." % proc) + done(0xFE, 0x02)
    params = Params((k.lstrip('@').lower(), v) for k, v in named)
    out, failed = session.run(stmt, params, True)
    return out + ret + struct.pack('<Bi', 0x79, 0) + done(0xFE, 0x02 if failed else 0)


def returnvalue(name, value):
    body = struct.pack('<H', 0) + b_varchar(name) + b'\x01' + struct.pack('<IH', 0, 0x0001) + b'\x26\x04' + b'\x04' + struct.pack('<i', value)
    return b'\xac' + body


# ---------------------------------------------------------------- start

def create_databases():
    for name in CFG.catalogs.split(','):
        path = os.path.join(CFG.data, name + '.sqlite')
        CATALOGS[name.lower()] = (name, path)
        ddl = re.sub(r'\(\s*max\s*\)', '(-1)', open(os.path.join(CFG.schemas, name + '.sql'), encoding='utf-8').read(), flags=re.I)
        if not os.path.exists(path):
            db = sqlite3.connect(path)
            db.execute('PRAGMA journal_mode=WAL')
            db.executescript(ddl)
            db.close()
        kinds = {}
        for table, body in re.findall(r'CREATE\s+TABLE\s+\[?(\w+)\]?\s*\((.*?)\n\)', ddl, re.I | re.S):
            for m in re.finditer(r'^\s*\[?(\w+)\]?\s+(\w+)', body, re.M):
                kinds.setdefault(m.group(1).lower(), set()).add(re.search(r'char|text', m.group(2), re.I) is not None)
        TEXT_COLUMNS.update(k for k, v in kinds.items() if v == {True})


def main():
    global CFG
    here = os.path.dirname(os.path.abspath(__file__))
    ap = argparse.ArgumentParser(description='SQL Server stand-in (TDS on SQLite)')
    ap.add_argument('--port', type=int, default=14330)
    ap.add_argument('--data', required=True, help='folder of the SQLite database files')
    ap.add_argument('--schemas', default=os.path.join(here, '..', '..', 'db'), help='folder of the <Catalog>.sql files')
    ap.add_argument('--user', default=os.environ.get('SQLSTUB_USER'), help='SQL login accepted (default: $SQLSTUB_USER)')
    ap.add_argument('--password', default=os.environ.get('SQLSTUB_PASSWORD'), help='its password (default: $SQLSTUB_PASSWORD)')
    ap.add_argument('--catalogs', default='MMKatalog,DORVEREN,OBREREN_PSP2011', help='databases served, each from <schemas>/<name>.sql')
    ap.add_argument('--default-catalog', default='MMKatalog')
    CFG = ap.parse_args()
    if CFG.user is None or CFG.password is None:
        ap.error('the SQL login is not configured: give --user/--password or set SQLSTUB_USER/SQLSTUB_PASSWORD')
    os.makedirs(CFG.data, exist_ok=True)
    create_databases()
    srv = socket.socket(socket.AF_INET, socket.SOCK_STREAM)
    srv.setsockopt(socket.SOL_SOCKET, socket.SO_REUSEADDR, 1)
    srv.bind(('127.0.0.1', CFG.port))
    srv.listen(50)
    print('SqlServerStub listening on 127.0.0.1,%d (catalogs: %s)' % (CFG.port, ', '.join(n for n, _ in CATALOGS.values())), flush=True)
    while True:
        conn, _ = srv.accept()
        threading.Thread(target=handle, args=(conn,), daemon=True).start()


if __name__ == '__main__':
    main()
