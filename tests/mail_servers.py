"""Local mail servers for MailTests: dovecot IMAP on 127.0.0.1:10143 (user test@localhost,
password test, from Debian's dovecot-imapd) and an SMTP receiver on 127.0.0.1:10025 that stores
each mail it gets as N.eml in DIR/smtp. Usage: python3 mail_servers.py DIR; SIGTERM or the end of
standard input stops both."""
import os, pwd, signal, socketserver, subprocess, sys, threading

base = os.path.abspath(sys.argv[1])
for d in ("run", "mail", "smtp"):
    os.makedirs(os.path.join(base, d), exist_ok=True)
mail = pwd.getpwnam("mail")
os.chown(os.path.join(base, "mail"), mail.pw_uid, mail.pw_gid)
with open(os.path.join(base, "passwd"), "w") as f:
    f.write("test@localhost:{PLAIN}test::::::\n")
conf = os.path.join(base, "dovecot.conf")
with open(conf, "w") as f:
    f.write(f"""protocols = imap
listen = 127.0.0.1
base_dir = {base}/run
log_path = {base}/dovecot.log
ssl = no
disable_plaintext_auth = no
first_valid_uid = {mail.pw_uid}
mail_location = maildir:{base}/mail/%u
passdb {{
  driver = passwd-file
  args = {base}/passwd
}}
userdb {{
  driver = static
  args = uid={mail.pw_uid} gid={mail.pw_gid} home={base}/mail/%u
}}
service imap-login {{
  inet_listener imap {{
    port = 10143
  }}
  inet_listener imaps {{
    port = 0
  }}
}}
""")
subprocess.run(["dovecot", "-c", conf], check=True)


class Smtp(socketserver.StreamRequestHandler):
    def handle(self):
        self.wfile.write(b"220 localhost\r\n")
        while line := self.rfile.readline():
            cmd = line[:4].upper()
            if cmd == b"DATA":
                self.wfile.write(b"354 go on\r\n")
                data = b"".join(iter(lambda: self.rfile.readline(), b".\r\n"))
                n = len(os.listdir(os.path.join(base, "smtp")))
                with open(os.path.join(base, "smtp", f"{n}.eml"), "wb") as f:
                    f.write(data)
            if cmd == b"QUIT":
                self.wfile.write(b"221 bye\r\n")
                return
            self.wfile.write(b"250 ok\r\n")


def stop(*_):
    subprocess.run(["doveadm", "-c", conf, "stop"])
    os._exit(0)


signal.signal(signal.SIGTERM, stop)
threading.Thread(target=lambda: (sys.stdin.read(), stop()), daemon=True).start()
socketserver.ThreadingTCPServer.allow_reuse_address = True
socketserver.ThreadingTCPServer(("127.0.0.1", 10025), Smtp).serve_forever()
