#!/usr/bin/env python3
"""Stand-in for an internet time server: a daytime server (RFC 867, TCP) on
127.0.0.1 that answers each connection with one line in the NIST format,
built from the current UTC time, then closes it."""
import argparse
import datetime
import socket


def daytime_line(now):
    mjd = (now.date() - datetime.date(1858, 11, 17)).days
    return "\n%05d %s 00 0 0   0.0 UTC(NIST) * \n" % (mjd, now.strftime("%y-%m-%d %H:%M:%S"))


def main():
    ap = argparse.ArgumentParser()
    ap.add_argument("--host", default="127.0.0.1")
    ap.add_argument("--port", type=int, default=13)
    ap.add_argument("--once", action="store_true", help="serve one connection, then exit")
    a = ap.parse_args()
    srv = socket.socket(socket.AF_INET, socket.SOCK_STREAM)
    srv.setsockopt(socket.SOL_SOCKET, socket.SO_REUSEADDR, 1)
    srv.bind((a.host, a.port))
    srv.listen(5)
    while True:
        conn, _ = srv.accept()
        with conn:
            now = datetime.datetime.now(datetime.timezone.utc)
            conn.sendall(daytime_line(now).encode("ascii"))
        if a.once:
            break


if __name__ == "__main__":
    main()
