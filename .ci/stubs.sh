#!/usr/bin/env bash
# Starts the stand-ins (stubs/) in the background on this machine, for the tests and for trying the program:
# two network label scales (127.0.0.1 and 127.0.0.2, port 3001); the serial devices (pole display, cash drawer,
# counter scale) on /dev/ttyS90, a socat pty pair, recording to /tmp/serialdevice.txt and weighing what
# /tmp/serialdevice-weight.txt says; the IP fiscal printer on 127.0.0.1:9100, recording to /tmp/fiscalprinter.txt;
# the digital-invoice web service on http://127.0.0.1:8091/digitalinvoice-core/; the SMTP server on 127.0.0.1:2525,
# writing each message to /tmp/smtp-mails/mail-*.eml.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -v q "$here/stubs/scale" >/dev/null
for ip in 127.0.0.1 127.0.0.2; do
  pgrep -f "ScaleStandIn.dll $ip" >/dev/null || (nohup dotnet "$here/stubs/scale/bin/Debug/net10.0/ScaleStandIn.dll" $ip >/tmp/scale-$ip.log 2>&1 &)
done
dotnet build -v q "$here/stubs/serialdevice" >/dev/null
dotnet build -v q "$here/stubs/fiscalprinter" >/dev/null
[ -f /tmp/serialdevice-weight.txt ] || echo 1.250 > /tmp/serialdevice-weight.txt
pgrep -f "link=/dev/ttyS90" >/dev/null || (nohup socat pty,raw,echo=0,link=/dev/ttyS90 pty,raw,echo=0,link=/tmp/ttyS90-device >/tmp/socat-ttyS90.log 2>&1 &)
sleep 0.5
pgrep -f "SerialDevice.exe" >/dev/null || (nohup mono "$here/stubs/serialdevice/bin/Debug/SerialDevice.exe" /tmp/ttyS90-device /tmp/serialdevice.txt @/tmp/serialdevice-weight.txt >/tmp/serialdevice.log 2>&1 &)
pgrep -f "FiscalPrinter.exe" >/dev/null || (nohup mono "$here/stubs/fiscalprinter/bin/Debug/FiscalPrinter.exe" 9100 /tmp/fiscalprinter.txt >/tmp/fiscalprinter.log 2>&1 &)
dotnet build -v q "$here/stubs/einvoice" >/dev/null
pgrep -f "EInvoiceStandIn.dll" >/dev/null || (nohup dotnet "$here/stubs/einvoice/bin/Debug/net10.0/EInvoiceStandIn.dll" 8091 >/tmp/einvoice.log 2>&1 &)
dotnet build -v q "$here/stubs/smtp" >/dev/null
pgrep -f "SmtpStandIn.dll" >/dev/null || (nohup dotnet "$here/stubs/smtp/bin/Debug/net10.0/SmtpStandIn.dll" 2525 /tmp/smtp-mails >/tmp/smtp.log 2>&1 &)
sleep 1
