#!/usr/bin/env python3
"""Stand-in for Microsoft SQL Server, which can't be had here.

A small TDS 7.4 server on 127.0.0.1 that Mono's System.Data.SqlClient logs in to (PRELOGIN
without encryption, LOGIN7 with a SQL login). It runs the SQL batches and sp_executesql calls
that it receives against a real SQLite store and answers with the rows that the store holds.
The store's tables come from the schema file (src/DataSet1.sql) when the store is new.

    python3 stubs/sqlserver/tds_server.py --db album.db --schema src/DataSet1.sql
"""
import argparse
import socketserver
import sqlite3
import struct
import sys

COLLATION = struct.pack("<I", 0x00D00411) + b"\x00"  # Japanese LCID 0x411: varchar data is cp932
CODECS = {0x411: "cp932"}


def b_varchar(text):
    data = text.encode("utf-16-le")
    return bytes([len(data) // 2]) + data


def us_varchar(text):
    data = text.encode("utf-16-le")
    return struct.pack("<H", len(data) // 2) + data


def token(kind, body):
    return bytes([kind]) + struct.pack("<H", len(body)) + body


def done(kind=0xFD, status=0, cmd=0, count=0):
    return bytes([kind]) + struct.pack("<HHQ", status, cmd, count)


def error(number, message, severity=16):
    body = struct.pack("<iBB", number, 1, severity) + us_varchar(message)
    return token(0xAA, body + b_varchar("stub") + b_varchar("") + struct.pack("<i", 1))


def plp(data):
    if data is None:
        return b"\xff" * 8
    out = struct.pack("<Q", len(data))
    if data:
        out += struct.pack("<I", len(data)) + data
    return out + b"\x00\x00\x00\x00"


def declared_kind(declared):
    declared = declared.upper()
    if any(word in declared for word in ("IMAGE", "BINARY", "BLOB")):
        return bytes
    if "INT" in declared:
        return int
    if any(word in declared for word in ("REAL", "FLOA", "DOUB")):
        return float
    return str


def result_set(description, rows, declared):
    """COLMETADATA and ROW tokens; a column's type follows its values, or its declared type."""
    kinds = []
    for i, (name, *_) in enumerate(description):
        values = [r[i] for r in rows if r[i] is not None]
        kinds.append(type(values[0]) if values else declared_kind(declared.get(name, "")))
    out = bytearray(b"\x81" + struct.pack("<H", len(description)))
    for (name, *_), kind in zip(description, kinds):
        out += struct.pack("<IH", 0, 1)  # user type, nullable
        if kind is int:
            out += b"\x26\x08"
        elif kind is float:
            out += b"\x6d\x08"
        elif kind is bytes:
            out += b"\xa5\xff\xff"
        else:
            out += b"\xe7\xff\xff" + COLLATION
        out += b_varchar(name)
    for row in rows:
        out += b"\xd1"
        for value, kind in zip(row, kinds):
            if kind in (int, float):
                out += b"\x00" if value is None else b"\x08" + struct.pack("<q" if kind is int else "<d", value)
            elif kind is bytes:
                out += plp(value)
            else:
                out += plp(None if value is None else str(value).encode("utf-16-le"))
    return bytes(out)


class Reader:
    def __init__(self, data, pos=0):
        self.data, self.pos = data, pos

    def take(self, n):
        chunk = self.data[self.pos:self.pos + n]
        self.pos += n
        return chunk

    def unpack(self, fmt):
        return struct.unpack(fmt, self.take(struct.calcsize(fmt)))[0]

    def plp(self):
        total = self.unpack("<Q")
        if total == 0xFFFFFFFFFFFFFFFF:
            return None
        out = b""
        while True:
            size = self.unpack("<I")
            if size == 0:
                return out
            out += self.take(size)

    def param(self):
        """One RPC parameter: its name and its value as a Python value."""
        name = self.take(self.unpack("<B") * 2).decode("utf-16-le")
        self.take(1)  # status flags
        kind = self.unpack("<B")
        fixed = {0x30: "<B", 0x32: "<B", 0x34: "<h", 0x38: "<i", 0x7F: "<q", 0x3B: "<f", 0x3E: "<d"}
        if kind in fixed:
            return name, self.unpack(fixed[kind])
        if kind in (0x26, 0x68, 0x6D):  # INTN, BITN, FLTN
            self.take(1)
            size = self.unpack("<B")
            if size == 0:
                return name, None
            raw = self.take(size)
            if kind == 0x6D:
                return name, struct.unpack("<f" if size == 4 else "<d", raw)[0]
            return name, int.from_bytes(raw, "little", signed=True)
        if kind in (0x22, 0x23, 0x63):  # IMAGE, TEXT, NTEXT
            self.take(4)
            codec = self.collation() if kind != 0x22 else None
            size = self.unpack("<I")
            raw = None if size == 0xFFFFFFFF else self.take(size)
            return name, self.decode(raw, kind, codec)
        if kind in (0xA5, 0xAD, 0xA7, 0xAF, 0xE7, 0xEF):  # binary, varchar and nvarchar kinds
            maxlen = self.unpack("<H")
            codec = self.collation() if kind in (0xA7, 0xAF, 0xE7, 0xEF) else None
            if maxlen == 0xFFFF:
                raw = self.plp()
            else:
                size = self.unpack("<H")
                raw = None if size == 0xFFFF else self.take(size)
            return name, self.decode(raw, kind, codec)
        raise ValueError("parameter type 0x%02x is not supported" % kind)

    def collation(self):
        lcid = struct.unpack("<I", self.take(5)[:4])[0] & 0xFFFFF
        return CODECS.get(lcid, "cp1252")

    @staticmethod
    def decode(raw, kind, codec):
        if raw is None or codec is None:
            return raw
        return raw.decode("utf-16-le" if kind in (0x63, 0xE7, 0xEF) else codec)


class Session(socketserver.BaseRequestHandler):
    def setup(self):
        self.packet_size = 4096
        self.store = sqlite3.connect(self.server.db, timeout=30, isolation_level=None)

    def finish(self):
        self.store.close()

    def receive(self):
        kind, data = None, b""
        while True:
            header = self.read(8)
            if header is None:
                return None, None
            kind, status, length = header[0], header[1], struct.unpack(">H", header[2:4])[0]
            data += self.read(length - 8) or b""
            if status & 1:
                return kind, data

    def read(self, n):
        out = b""
        while len(out) < n:
            chunk = self.request.recv(n - len(out))
            if not chunk:
                return None
            out += chunk
        return out

    def send(self, kind, data):
        room = self.packet_size - 8
        parts = [data[i:i + room] for i in range(0, len(data), room)] or [b""]
        for number, part in enumerate(parts, 1):
            last = number == len(parts)
            self.request.sendall(struct.pack(">BBHHBB", kind, 1 if last else 0, len(part) + 8, 0, number % 256, 0) + part)

    def handle(self):
        while True:
            kind, data = self.receive()
            if kind is None:
                return
            if kind == 0x12:
                self.prelogin()
            elif kind == 0x10:
                if not self.login(data):
                    return
            elif kind == 0x01:
                sql = data[struct.unpack("<I", data[:4])[0]:].decode("utf-16-le")
                self.send(4, self.execute(sql, {}, 0xFD))
            elif kind == 0x03:
                self.send(4, self.rpc(data))
            elif kind == 0x06:
                self.send(4, done(status=0x20))
            else:
                self.send(4, error(50000, "request type %d is not supported" % kind) + done(status=2))

    def prelogin(self):
        options = [(0, bytes([14, 0, 0, 0, 0, 0])), (1, b"\x02"), (2, b"\x00"), (4, b"\x00")]
        offset, head, body = 5 * len(options) + 1, b"", b""
        for tag, value in options:
            head += struct.pack(">BHH", tag, offset + len(body), len(value))
            body += value
        self.send(4, head + b"\xff" + body)

    def login(self, data):
        self.packet_size = max(512, min(32767, struct.unpack("<I", data[8:12])[0]))

        def field(at):
            start, count = struct.unpack("<HH", data[at:at + 4])
            return data[start:start + count * 2]

        user = field(40).decode("utf-16-le")
        # LOGIN7 carries the password with each byte's nibbles swapped and XORed with 0xA5.
        password = bytes((((b ^ 0xA5) & 0x0F) << 4) | ((b ^ 0xA5) >> 4) for b in field(44)).decode("utf-16-le")
        if (user, password) != (self.server.user, self.server.password):
            self.send(4, error(18456, "Login failed for user '%s'." % user, 14) + done(status=2))
            return False
        database = field(68).decode("utf-16-le") or "master"
        out = token(0xE3, b"\x01" + b_varchar(database) + b_varchar("master"))
        out += token(0xE3, b"\x07" + bytes([5]) + COLLATION + b"\x00")
        out += token(0xE3, b"\x04" + b_varchar(str(self.packet_size)) + b_varchar("4096"))
        out += token(0xAD, b"\x01" + bytes([0x74, 0, 0, 4]) + b_varchar("Microsoft SQL Server") + bytes([14, 0, 0, 0]))
        self.send(4, out + done())
        return True

    def execute(self, sql, params, kind):
        try:
            cursor = self.store.execute(sql, params)
            if cursor.description:
                rows = cursor.fetchall()
                return result_set(cursor.description, rows, self.declared()) + done(kind, 0x10, 0xC1, len(rows))
            return done(kind, 0x10, 0, max(cursor.rowcount, 0))
        except (sqlite3.Error, ValueError) as e:
            return error(50000, str(e)) + done(kind, 2)

    def declared(self):
        """The declared type of each column name in the store."""
        out = {}
        for (table,) in self.store.execute("SELECT name FROM sqlite_master WHERE type = 'table'").fetchall():
            for column in self.store.execute("PRAGMA table_info([%s])" % table).fetchall():
                out[column[1]] = column[2]
        return out

    def rpc(self, data):
        reader = Reader(data, struct.unpack("<I", data[:4])[0])
        size = reader.unpack("<H")
        proc = reader.unpack("<H") if size == 0xFFFF else reader.take(size * 2).decode("utf-16-le")
        reader.take(2)  # option flags
        if proc not in (10, "sp_executesql"):
            return error(2812, "Could not find stored procedure '%s'." % proc) + done(0xFE, 2)
        try:
            params = []
            while reader.pos < len(data):
                params.append(reader.param())
        except (ValueError, struct.error) as e:
            return error(50000, str(e)) + done(0xFE, 2)
        sql = params[0][1]
        values = {name.lstrip("@"): value for name, value in params[2:]}
        return self.execute(sql, values, 0xFF) + b"\x79" + struct.pack("<i", 0) + done(0xFE)


class Server(socketserver.ThreadingTCPServer):
    daemon_threads = True
    allow_reuse_address = True


def main():
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument("--db", required=True, help="the SQLite store")
    parser.add_argument("--schema", required=True, help="SQL run when the store has no tables")
    parser.add_argument("--port", type=int, default=1433)
    parser.add_argument("--user", default="album")
    parser.add_argument("--password", default="album")
    args = parser.parse_args()
    store = sqlite3.connect(args.db)
    if not store.execute("SELECT name FROM sqlite_master WHERE type = 'table'").fetchall():
        with open(args.schema, encoding="utf-8") as f:
            store.executescript(f.read())
    store.close()
    server = Server(("127.0.0.1", args.port), Session)
    server.db, server.user, server.password = args.db, args.user, args.password
    print("listening on 127.0.0.1:%d" % args.port, file=sys.stderr, flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
