-- Stand-in for the host program's reports database: the printer of each report key, all on the
-- cups-pdf queue PDF.
CREATE TABLE ReportPrinters (ReportKey TEXT PRIMARY KEY, PrinterName TEXT);
INSERT INTO ReportPrinters VALUES ('ReportPrinter', 'PDF'), ('LabelPrinter', 'PDF'), ('LabelPrinter2', 'PDF');
