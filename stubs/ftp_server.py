"""Starts the FTP server that MyFTPCloud Manager talks to here: Debian's pyftpdlib, on 127.0.0.1.

Usage: /usr/bin/python3 stubs/ftp_server.py PORT FOLDER USER PASSWORD
Mono's FtpWebRequest asks SIZE without a TYPE I before it, and pyftpdlib refuses SIZE in ASCII
mode, so a session here starts in binary type; everything else is pyftpdlib as it is.
"""
import sys

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer


class BinaryFirstHandler(FTPHandler):
    def __init__(self, *args, **kwargs):
        super().__init__(*args, **kwargs)
        self._current_type = "i"


port, folder, user, password = sys.argv[1:5]
BinaryFirstHandler.authorizer = DummyAuthorizer()
BinaryFirstHandler.authorizer.add_user(user, password, folder, perm="elradfmwMT")
FTPServer(("127.0.0.1", int(port)), BinaryFirstHandler).serve_forever()
