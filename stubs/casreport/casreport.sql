-- Stand-in for the scales' itemised-ticket database (TicketBase, default Cas_Report), which the scale
-- software fills and TicketCasMy.PNDBAccess_DELETE_ALLTickets empties at start of day.
-- Load as OS root: mariadb < stubs/casreport/casreport.sql
CREATE DATABASE IF NOT EXISTS Cas_Report CHARACTER SET utf8mb4;
-- One line of a scale ticket: ticket number, PLU, weight in kg, amount, when it was weighed.
CREATE TABLE IF NOT EXISTS Cas_Report.tickets (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nticket INT NOT NULL,
  plu INT NOT NULL,
  peso DOUBLE NOT NULL DEFAULT 0,
  monto DOUBLE NOT NULL DEFAULT 0,
  fecha DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP
);
GRANT ALL ON Cas_Report.* TO 'restaurant'@'127.0.0.1';
GRANT ALL ON Cas_Report.* TO 'restaurant'@'localhost';
